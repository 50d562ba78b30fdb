Imports DeKlarit.Resources

Namespace SmartParts

    Partial Class vwMaintenanceOccursUserDataGrid
        Inherits System.Windows.Forms.UserControl

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        Private userControlDataGridvwMaintenanceOccurs As NetAdvantage.Controls.vwMaintenanceOccursDataGrid

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.userControlDataGridvwMaintenanceOccurs = New NetAdvantage.Controls.vwMaintenanceOccursDataGrid()
            CType(Me.userControlDataGridvwMaintenanceOccurs, System.ComponentModel.ISupportInitialize).BeginInit()

            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMaintenanceOccurs", -1)
            Dim UltraGridColumnDayOfTheWeek As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim AppearanceDayOfTheWeek As Infragistics.Win.Appearance
            Dim UltraGridColumnDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim AppearanceDescription As Infragistics.Win.Appearance
            Dim UltraGridColumnOccursID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursID")
            UltraGridColumnDescription = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDescription")
            Dim AppearanceOccursID As Infragistics.Win.Appearance
            Dim UltraGridColumnNoOfDays As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfDays")
            Dim AppearanceNoOfDays As Infragistics.Win.Appearance
            Dim UltraGridColumnNoOfMonths As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfMonths")
            UltraGridColumnDayOfTheWeek = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDayOfTheWeek")
            Dim AppearanceNoOfMonths As Infragistics.Win.Appearance
            Dim UltraGridColumnNoOfWeeks As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursNoOfWeeks")
            Me.SuspendLayout()
            '
            'OccursID
            '

            AppearanceOccursID = New Infragistics.Win.Appearance
            UltraGridColumnOccursID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumnOccursID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumnOccursID.Header.Caption = StringResources.vwMaintenanceOccursMaintenanceOccursIDDescription
            UltraGridColumnOccursID.Width = 153
            AppearanceOccursID.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumnOccursID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumnOccursID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumnOccursID.Format = ""
            UltraGridColumnOccursID.CellAppearance = AppearanceOccursID
            '
            'Description
            '

            AppearanceDescription = New Infragistics.Win.Appearance
            UltraGridColumnDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumnDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumnDescription.Header.Caption = StringResources.vwMaintenanceOccursMaintenanceOccursDescriptionDescription
            UltraGridColumnDescription.Width = 296
            UltraGridColumnDescription.Format = ""
            UltraGridColumnDescription.CellAppearance = AppearanceDescription
            '
            'NoOfDays
            '

            AppearanceNoOfDays = New Infragistics.Win.Appearance
            UltraGridColumnNoOfDays.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumnNoOfDays.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumnNoOfDays.Header.Caption = StringResources.vwMaintenanceOccursMaintenanceOccursNoOfDaysDescription
            UltraGridColumnNoOfDays.Width = 207
            AppearanceNoOfDays.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumnNoOfDays.MaskInput = "{LOC}-nnnnn"
            UltraGridColumnNoOfDays.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumnNoOfDays.Format = ""
            UltraGridColumnNoOfDays.CellAppearance = AppearanceNoOfDays
            '
            'NoOfMonths
            '

            AppearanceNoOfMonths = New Infragistics.Win.Appearance
            UltraGridColumnNoOfMonths.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumnNoOfMonths.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumnNoOfMonths.Header.Caption = StringResources.vwMaintenanceOccursMaintenanceOccursNoOfMonthsDescription
            UltraGridColumnNoOfMonths.Width = 220
            AppearanceNoOfMonths.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumnNoOfMonths.MaskInput = "{LOC}-nnnnn"
            UltraGridColumnNoOfMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumnNoOfMonths.Format = ""
            UltraGridColumnNoOfMonths.CellAppearance = AppearanceNoOfMonths
            '
            'DayOfTheWeek
            '
            AppearanceDayOfTheWeek = New Infragistics.Win.Appearance
            UltraGridColumnDayOfTheWeek.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumnDayOfTheWeek.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumnDayOfTheWeek.Header.Caption = StringResources.vwMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription
            UltraGridColumnDayOfTheWeek.Width = 240
            AppearanceDayOfTheWeek.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumnDayOfTheWeek.MaskInput = "{LOC}-nnnnn"
            UltraGridColumnDayOfTheWeek.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumnDayOfTheWeek.Format = ""
            UltraGridColumnDayOfTheWeek.CellAppearance = AppearanceDayOfTheWeek
            '
            'NoOfWeeks
            '
            Dim AppearanceNoOfWeeks As New Infragistics.Win.Appearance
            UltraGridColumnNoOfWeeks.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumnNoOfWeeks.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumnNoOfWeeks.Header.Caption = StringResources.vwMaintenanceOccursMaintenanceOccursNoOfWeeksDescription
            UltraGridColumnNoOfWeeks.Width = 220
            AppearanceNoOfWeeks.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumnNoOfWeeks.MaskInput = "{LOC}-nnnnn"
            UltraGridColumnNoOfWeeks.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumnNoOfWeeks.Format = ""
            UltraGridColumnNoOfWeeks.CellAppearance = AppearanceNoOfWeeks
            '
            'UltraGridBand1
            '
            UltraGridBand1.Columns.Add(UltraGridColumnOccursID)
            UltraGridColumnOccursID.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(UltraGridColumnDescription)
            UltraGridColumnDescription.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(UltraGridColumnNoOfDays)
            UltraGridColumnNoOfDays.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(UltraGridColumnNoOfMonths)
            UltraGridColumnNoOfMonths.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(UltraGridColumnDayOfTheWeek)
            UltraGridColumnDayOfTheWeek.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(UltraGridColumnNoOfWeeks)
            UltraGridColumnNoOfWeeks.Header.VisiblePosition = 5
            '
            'userControlDataGridvwMaintenanceOccurs
            '
            Me.userControlDataGridvwMaintenanceOccurs.Visible = True
            Me.userControlDataGridvwMaintenanceOccurs.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwMaintenanceOccurs.Name = "userControlDataGridvwMaintenanceOccurs"
            Me.userControlDataGridvwMaintenanceOccurs.Tag = "eaMaintenanceOccurs"
            Me.userControlDataGridvwMaintenanceOccurs.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridvwMaintenanceOccurs.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridvwMaintenanceOccurs.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwMaintenanceOccurs.FillAtStartup = False
            Me.userControlDataGridvwMaintenanceOccurs.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridvwMaintenanceOccurs.InitializeRow, AddressOf vwMaintenanceOccursUserDataGrid_InitializeRow
            Me.userControlDataGridvwMaintenanceOccurs.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'vwMaintenanceOccursUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMaintenanceOccurs})
            Me.Name = "vwMaintenanceOccursUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf vwMaintenanceOccursUserDataGrid_Load
            CType(Me.userControlDataGridvwMaintenanceOccurs, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
