Namespace SmartParts

    Partial Public Class vwMaintenanceUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'UserControl1 overrides dispose to clean up the component list.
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

        Private userControlDataGridvwMaintenance As NetAdvantage.Controls.vwMaintenanceDataGrid
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer. 
        'Do not modify it using the code editor.

        Private Sub InitializeComponent()
            Me.userControlDataGridvwMaintenance = New NetAdvantage.Controls.vwMaintenanceDataGrid
            CType(Me.userControlDataGridvwMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim vwMaintenanceGridBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMaintenance", -1)
            Dim vwMaintenanceMaintenanceIDColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceID")
            Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursIDColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursID")
            Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceInstructionsColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceInstructions")
            Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceStartDateColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceStartDate")
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceAssignedToIDColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceAssignedToID")
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceWarrantyEndsColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceWarrantyEnds")
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceWarrantyBeginsColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceWarrantyBegins")
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceWarrantyProviderColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceWarrantyProvider")
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursDescriptionColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDescription")
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursNoOfDaysColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfDays")
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursNoOfMonthsColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfMonths")
            Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursIsActiveColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursIsActive")
            Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursDayOfTheWeekColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDayOfTheWeek")
            Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursNoOfWeeksColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfWeeks")
            Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursUseMonthMethod1Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursUseMonthMethod1")
            Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim vwMaintenanceMaintenanceOccursTabSelectedColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursTabSelected")
            Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.SuspendLayout()
            '
            'vwMaintenanceMaintenanceIDColumn
            '
            Appearance10.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceIDColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceIDColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceIDColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceIDDescription
            vwMaintenanceMaintenanceIDColumn.Width = 112
            vwMaintenanceMaintenanceIDColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
            vwMaintenanceMaintenanceIDColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceIDColumn.Format = ""
            vwMaintenanceMaintenanceIDColumn.CellAppearance = Appearance10
            vwMaintenanceMaintenanceIDColumn.Hidden = True
            '
            'vwMaintenanceMaintenanceOccursIDColumn
            '
            Appearance11.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceOccursIDColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursIDColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursIDColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursIDDescription
            vwMaintenanceMaintenanceOccursIDColumn.Width = 153
            vwMaintenanceMaintenanceOccursIDColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
            vwMaintenanceMaintenanceOccursIDColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceOccursIDColumn.Format = ""
            vwMaintenanceMaintenanceOccursIDColumn.CellAppearance = Appearance11
            '
            'vwMaintenanceMaintenanceInstructionsColumn
            '
            vwMaintenanceMaintenanceInstructionsColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceInstructionsColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceInstructionsColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceInstructionsDescription
            vwMaintenanceMaintenanceInstructionsColumn.Width = 296
            vwMaintenanceMaintenanceInstructionsColumn.Format = ""
            vwMaintenanceMaintenanceInstructionsColumn.CellAppearance = Appearance12
            '
            'vwMaintenanceMaintenanceStartDateColumn
            '
            vwMaintenanceMaintenanceStartDateColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceStartDateColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceStartDateColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceStartDateDescription
            vwMaintenanceMaintenanceStartDateColumn.Width = 170
            vwMaintenanceMaintenanceStartDateColumn.MinValue = Date.MinValue
            vwMaintenanceMaintenanceStartDateColumn.MaxValue = Date.MaxValue
            vwMaintenanceMaintenanceStartDateColumn.Format = "d"
            vwMaintenanceMaintenanceStartDateColumn.CellAppearance = Appearance2
            '
            'vwMaintenanceMaintenanceAssignedToIDColumn
            '
            Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceAssignedToIDColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceAssignedToIDColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceAssignedToIDColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceAssignedToIDDescription
            vwMaintenanceMaintenanceAssignedToIDColumn.Width = 193
            vwMaintenanceMaintenanceAssignedToIDColumn.MaskInput = "{LOC}-nnnnn"
            vwMaintenanceMaintenanceAssignedToIDColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceAssignedToIDColumn.Format = ""
            vwMaintenanceMaintenanceAssignedToIDColumn.CellAppearance = Appearance3
            '
            'vwMaintenanceMaintenanceWarrantyEndsColumn
            '
            vwMaintenanceMaintenanceWarrantyEndsColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceWarrantyEndsColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceWarrantyEndsColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceWarrantyEndsDescription
            vwMaintenanceMaintenanceWarrantyEndsColumn.Width = 191
            vwMaintenanceMaintenanceWarrantyEndsColumn.MinValue = Date.MinValue
            vwMaintenanceMaintenanceWarrantyEndsColumn.MaxValue = Date.MaxValue
            vwMaintenanceMaintenanceWarrantyEndsColumn.Format = "d"
            vwMaintenanceMaintenanceWarrantyEndsColumn.CellAppearance = Appearance4
            '
            'vwMaintenanceMaintenanceWarrantyBeginsColumn
            '
            vwMaintenanceMaintenanceWarrantyBeginsColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceWarrantyBeginsColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceWarrantyBeginsColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceWarrantyBeginsDescription
            vwMaintenanceMaintenanceWarrantyBeginsColumn.Width = 205
            vwMaintenanceMaintenanceWarrantyBeginsColumn.MinValue = Date.MinValue
            vwMaintenanceMaintenanceWarrantyBeginsColumn.MaxValue = Date.MaxValue
            vwMaintenanceMaintenanceWarrantyBeginsColumn.Format = "d"
            vwMaintenanceMaintenanceWarrantyBeginsColumn.CellAppearance = Appearance5
            '
            'vwMaintenanceMaintenanceWarrantyProviderColumn
            '
            vwMaintenanceMaintenanceWarrantyProviderColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceWarrantyProviderColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceWarrantyProviderColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceWarrantyProviderDescription
            vwMaintenanceMaintenanceWarrantyProviderColumn.Width = 296
            vwMaintenanceMaintenanceWarrantyProviderColumn.Format = ""
            vwMaintenanceMaintenanceWarrantyProviderColumn.CellAppearance = Appearance6
            '
            'vwMaintenanceMaintenanceOccursDescriptionColumn
            '
            vwMaintenanceMaintenanceOccursDescriptionColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursDescriptionColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursDescriptionColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursDescriptionDescription
            vwMaintenanceMaintenanceOccursDescriptionColumn.Width = 296
            vwMaintenanceMaintenanceOccursDescriptionColumn.Format = ""
            vwMaintenanceMaintenanceOccursDescriptionColumn.CellAppearance = Appearance7
            '
            'vwMaintenanceMaintenanceOccursNoOfDaysColumn
            '
            Appearance8.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursNoOfDaysDescription
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.Width = 207
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.MaskInput = "{LOC}-nnnnn"
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.Format = ""
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.CellAppearance = Appearance8
            '
            'vwMaintenanceMaintenanceOccursNoOfMonthsColumn
            '
            Appearance9.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursNoOfMonthsDescription
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.Width = 220
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.MaskInput = "{LOC}-nnnnn"
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.Format = ""
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.CellAppearance = Appearance9
            '
            'vwMaintenanceMaintenanceOccursIsActiveColumn
            '
            vwMaintenanceMaintenanceOccursIsActiveColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursIsActiveColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursIsActiveColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursIsActiveDescription
            vwMaintenanceMaintenanceOccursIsActiveColumn.Width = 156
            vwMaintenanceMaintenanceOccursIsActiveColumn.Format = ""
            vwMaintenanceMaintenanceOccursIsActiveColumn.CellAppearance = Appearance13
            '
            'vwMaintenanceMaintenanceOccursDayOfTheWeekColumn
            '
            Appearance14.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursDayOfTheWeekDescription
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.Width = 240
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.MaskInput = "{LOC}-nnnnn"
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.Format = ""
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.CellAppearance = Appearance14
            '
            'vwMaintenanceMaintenanceOccursNoOfWeeksColumn
            '
            Appearance15.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursNoOfWeeksDescription
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.Width = 220
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.MaskInput = "{LOC}-nnnnn"
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.Format = ""
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.CellAppearance = Appearance15
            '
            'vwMaintenanceMaintenanceOccursUseMonthMethod1Column
            '
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursUseMonthMethod1Description
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.Width = 268
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.Format = ""
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.CellAppearance = Appearance16
            '
            'vwMaintenanceMaintenanceOccursTabSelectedColumn
            '
            Appearance17.TextHAlign = Infragistics.Win.HAlign.Right
            vwMaintenanceMaintenanceOccursTabSelectedColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            vwMaintenanceMaintenanceOccursTabSelectedColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            vwMaintenanceMaintenanceOccursTabSelectedColumn.Header.Caption = StringResources.vwMaintenanceMaintenanceOccursTabSelectedDescription
            vwMaintenanceMaintenanceOccursTabSelectedColumn.Width = 227
            vwMaintenanceMaintenanceOccursTabSelectedColumn.MaskInput = "{LOC}-nnnnn"
            vwMaintenanceMaintenanceOccursTabSelectedColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            vwMaintenanceMaintenanceOccursTabSelectedColumn.Format = ""
            vwMaintenanceMaintenanceOccursTabSelectedColumn.CellAppearance = Appearance17
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursIDColumn)
            vwMaintenanceMaintenanceOccursIDColumn.Header.VisiblePosition = 0
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceInstructionsColumn)
            vwMaintenanceMaintenanceInstructionsColumn.Header.VisiblePosition = 1
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceStartDateColumn)
            vwMaintenanceMaintenanceStartDateColumn.Header.VisiblePosition = 2
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceAssignedToIDColumn)
            vwMaintenanceMaintenanceAssignedToIDColumn.Header.VisiblePosition = 3
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceWarrantyEndsColumn)
            vwMaintenanceMaintenanceWarrantyEndsColumn.Header.VisiblePosition = 4
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceWarrantyBeginsColumn)
            vwMaintenanceMaintenanceWarrantyBeginsColumn.Header.VisiblePosition = 5
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceWarrantyProviderColumn)
            vwMaintenanceMaintenanceWarrantyProviderColumn.Header.VisiblePosition = 6
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursDescriptionColumn)
            vwMaintenanceMaintenanceOccursDescriptionColumn.Header.VisiblePosition = 7
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursNoOfDaysColumn)
            vwMaintenanceMaintenanceOccursNoOfDaysColumn.Header.VisiblePosition = 8
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursNoOfMonthsColumn)
            vwMaintenanceMaintenanceOccursNoOfMonthsColumn.Header.VisiblePosition = 9
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursIsActiveColumn)
            vwMaintenanceMaintenanceOccursIsActiveColumn.Header.VisiblePosition = 10
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursDayOfTheWeekColumn)
            vwMaintenanceMaintenanceOccursDayOfTheWeekColumn.Header.VisiblePosition = 11
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursNoOfWeeksColumn)
            vwMaintenanceMaintenanceOccursNoOfWeeksColumn.Header.VisiblePosition = 12
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursUseMonthMethod1Column)
            vwMaintenanceMaintenanceOccursUseMonthMethod1Column.Header.VisiblePosition = 13
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceOccursTabSelectedColumn)
            vwMaintenanceMaintenanceOccursTabSelectedColumn.Header.VisiblePosition = 14
            vwMaintenanceGridBand.Columns.Add(vwMaintenanceMaintenanceIDColumn)
            vwMaintenanceMaintenanceIDColumn.Header.VisiblePosition = 15
            Me.userControlDataGridvwMaintenance.Visible = True
            Me.userControlDataGridvwMaintenance.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwMaintenance.Name = "userControlDataGridvwMaintenance"
            Me.userControlDataGridvwMaintenance.Tag = "eaMaintenance"
            Me.userControlDataGridvwMaintenance.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridvwMaintenance.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridvwMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwMaintenance.FillAtStartup = False
            Me.userControlDataGridvwMaintenance.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridvwMaintenance.InitializeRow, AddressOf vwMaintenanceUserDataGrid_InitializeRow

            Me.userControlDataGridvwMaintenance.DisplayLayout.BandsSerializer.Add(vwMaintenanceGridBand)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMaintenance})
            Me.Name = "vwMaintenanceUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, New System.EventHandler(AddressOf vwMaintenanceUserDataGrid_Load)
            CType(Me.userControlDataGridvwMaintenance, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
