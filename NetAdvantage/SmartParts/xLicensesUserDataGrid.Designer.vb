Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xLicensesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxLicenses As xLicensesDataGrid

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private Sub InitializeComponent()
            Me.userControlDataGridxLicenses = New xLicensesDataGrid
            CType(userControlDataGridxLicenses, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xLicenses", -1)
            Dim LicenseKey_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseKey")
            Dim LicenseValue_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseValue")
            Dim LicenseDate_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseDate")
            Me.SuspendLayout()
            '
            'LicenseKey_Column
            '
            Dim AppearanceForLicenseKey As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            LicenseKey_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            LicenseKey_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(LicenseKey_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xLicensesLicenseKeyDescription
            LicenseKey_Column.Width = 300
            LicenseKey_Column.Format = ""
            LicenseKey_Column.CellAppearance = AppearanceForLicenseKey
            '
            'LicenseValue_Column
            '
            Dim AppearanceForLicenseValue As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            LicenseValue_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            LicenseValue_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(LicenseValue_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xLicensesLicenseValueDescription
            LicenseValue_Column.Width = 300
            LicenseValue_Column.Format = ""
            LicenseValue_Column.CellAppearance = AppearanceForLicenseValue
            '
            'LicenseDate_Column
            '
            Dim AppearanceForLicenseDate As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            LicenseDate_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            LicenseDate_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(LicenseDate_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xLicensesLicenseDateDescription
            LicenseDate_Column.Width = 100
            LicenseDate_Column.Format = ""
            LicenseDate_Column.CellAppearance = AppearanceForLicenseDate
            UltraGridBand1.Columns.Add(LicenseKey_Column)
            LicenseKey_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(LicenseValue_Column)
            LicenseValue_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(LicenseDate_Column)
            LicenseDate_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxLicenses
            '
            Me.userControlDataGridxLicenses.Visible = True
            Me.userControlDataGridxLicenses.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxLicenses.Name = "userControlDataGridxLicenses"
            Me.userControlDataGridxLicenses.Tag = "xLicenses"
            Me.userControlDataGridxLicenses.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxLicenses.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxLicenses.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxLicenses.FillAtStartup = False
            Me.userControlDataGridxLicenses.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxLicenses.InitializeRow, AddressOf xLicensesUserDataGrid_InitializeRow
            Me.userControlDataGridxLicenses.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xLicensesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxLicenses})
            Me.Name = "xLicensesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xLicensesUserDataGrid_Load
            CType(Me.userControlDataGridxLicenses, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
