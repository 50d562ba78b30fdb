Namespace SmartParts

    Partial Class eaMaintenanceOccursUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.userControlDataGrideaMaintenanceOccurs = New NetAdvantage.Controls.eaMaintenanceOccursDataGrid
            CType(Me.userControlDataGrideaMaintenanceOccurs, System.ComponentModel.ISupportInitialize).BeginInit()

            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMaintenanceOccurs", -1)
            Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursID")
            Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDescription")
            Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfDays")
            Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfMonths")
            Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursIsActive")
            Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDayOfTheWeek")
            Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfWeeks")
            Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursUseMonthMethod1")
            Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursTabSelected")
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.SuspendLayout()
            '
            'UltraGridColumn1
            '
            UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn1.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursIDDescription
            UltraGridColumn1.Width = 153
            Appearance11.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn1.Format = ""
            UltraGridColumn1.CellAppearance = Appearance11
            UltraGridColumn1.Hidden = True
            '
            'UltraGridColumn2
            '
            UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn2.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursDescriptionDescription
            UltraGridColumn2.Width = 296
            UltraGridColumn2.Format = ""
            UltraGridColumn2.CellAppearance = Appearance12
            '
            'UltraGridColumn3
            '
            UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn3.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursNoOfDaysDescription
            UltraGridColumn3.Width = 207
            Appearance13.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn3.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn3.Format = ""
            UltraGridColumn3.CellAppearance = Appearance13
            '
            'UltraGridColumn4
            '
            UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn4.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursNoOfMonthsDescription
            UltraGridColumn4.Width = 220
            Appearance14.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn4.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn4.Format = ""
            UltraGridColumn4.CellAppearance = Appearance14
            '
            'UltraGridColumn5
            '
            UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn5.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursIsActiveDescription
            UltraGridColumn5.Width = 156
            UltraGridColumn5.Format = ""
            UltraGridColumn5.CellAppearance = Appearance15
            '
            'UltraGridColumn6
            '
            UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn6.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription
            UltraGridColumn6.Width = 240
            Appearance16.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn6.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn6.Format = ""
            UltraGridColumn6.CellAppearance = Appearance16
            '
            'UltraGridColumn7
            '
            UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn7.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursNoOfWeeksDescription
            UltraGridColumn7.Width = 220
            Appearance17.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn7.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn7.Format = ""
            UltraGridColumn7.CellAppearance = Appearance17
            '
            'UltraGridColumn8
            '
            UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn8.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursUseMonthMethod1Description
            UltraGridColumn8.Width = 268
            UltraGridColumn8.Format = ""
            UltraGridColumn8.CellAppearance = Appearance18
            '
            'UltraGridColumn9
            '
            UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn9.Header.Caption = StringResources.eaMaintenanceOccursMaintenanceOccursTabSelectedDescription
            UltraGridColumn9.Width = 227
            Appearance5.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn9.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn9.Format = ""
            UltraGridColumn9.CellAppearance = Appearance5
            '
            'UltraGridBand1
            '
            UltraGridBand1.Columns.Add(UltraGridColumn2)
            UltraGridColumn2.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(UltraGridColumn3)
            UltraGridColumn3.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(UltraGridColumn4)
            UltraGridColumn4.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(UltraGridColumn5)
            UltraGridColumn5.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(UltraGridColumn6)
            UltraGridColumn6.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(UltraGridColumn7)
            UltraGridColumn7.Header.VisiblePosition = 5
            UltraGridBand1.Columns.Add(UltraGridColumn8)
            UltraGridColumn8.Header.VisiblePosition = 6
            UltraGridBand1.Columns.Add(UltraGridColumn9)
            UltraGridColumn9.Header.VisiblePosition = 7
            UltraGridBand1.Columns.Add(UltraGridColumn1)
            UltraGridColumn1.Header.VisiblePosition = 8
            '
            'userControlDataGrideaMaintenanceOccurs
            '
            Me.userControlDataGrideaMaintenanceOccurs.Visible = True
            Me.userControlDataGrideaMaintenanceOccurs.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGrideaMaintenanceOccurs.Name = "userControlDataGrideaMaintenanceOccurs"
            Me.userControlDataGrideaMaintenanceOccurs.Tag = "eaMaintenanceOccurs"
            Me.userControlDataGrideaMaintenanceOccurs.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGrideaMaintenanceOccurs.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGrideaMaintenanceOccurs.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGrideaMaintenanceOccurs.FillAtStartup = False
            Me.userControlDataGrideaMaintenanceOccurs.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGrideaMaintenanceOccurs.InitializeRow, AddressOf Me.eaMaintenanceOccursUserDataGrid_InitializeRow
            Me.userControlDataGrideaMaintenanceOccurs.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'eaMaintenanceOccursUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMaintenanceOccurs})
            Me.Name = "eaMaintenanceOccursUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.eaMaintenanceOccursUserDataGrid_Load
            CType(Me.userControlDataGrideaMaintenanceOccurs, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

        'UserControl overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Private userControlDataGrideaMaintenanceOccurs As NetAdvantage.Controls.eaMaintenanceOccursDataGrid

    End Class
End Namespace
