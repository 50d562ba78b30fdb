Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xCountriesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxCountries As xCountriesDataGrid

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
            Me.userControlDataGridxCountries = New xCountriesDataGrid
            CType(userControlDataGridxCountries, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xCountries", -1)
            Dim CountryID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CountryID")
            Dim CountryName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CountryName")
            Dim CountryCode_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CountryCode")
            Me.SuspendLayout()
            '
            'CountryID_Column
            '
            Dim AppearanceForCountryID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CountryID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CountryID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CountryID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCountriesCountryIDDescription
            CountryID_Column.Width = 100
            AppearanceForCountryID.TextHAlign = Infragistics.Win.HAlign.Right
            CountryID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CountryID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CountryID_Column.Format = ""
            CountryID_Column.CellAppearance = AppearanceForCountryID
            CountryID_Column.Hidden = True
            '
            'CountryName_Column
            '
            Dim AppearanceForCountryName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CountryName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CountryName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CountryName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCountriesCountryNameDescription
            CountryName_Column.Width = 300
            CountryName_Column.Format = ""
            CountryName_Column.CellAppearance = AppearanceForCountryName
            '
            'CountryCode_Column
            '
            Dim AppearanceForCountryCode As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CountryCode_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CountryCode_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CountryCode_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCountriesCountryCodeDescription
            CountryCode_Column.Width = 300
            CountryCode_Column.Format = ""
            CountryCode_Column.CellAppearance = AppearanceForCountryCode
            UltraGridBand1.Columns.Add(CountryName_Column)
            CountryName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(CountryCode_Column)
            CountryCode_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(CountryID_Column)
            CountryID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxCountries
            '
            Me.userControlDataGridxCountries.Visible = True
            Me.userControlDataGridxCountries.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxCountries.Name = "userControlDataGridxCountries"
            Me.userControlDataGridxCountries.Tag = "xCountries"
            Me.userControlDataGridxCountries.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxCountries.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxCountries.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxCountries.FillAtStartup = False
            Me.userControlDataGridxCountries.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxCountries.InitializeRow, AddressOf xCountriesUserDataGrid_InitializeRow
            Me.userControlDataGridxCountries.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xCountriesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxCountries})
            Me.Name = "xCountriesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xCountriesUserDataGrid_Load
            CType(Me.userControlDataGridxCountries, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
