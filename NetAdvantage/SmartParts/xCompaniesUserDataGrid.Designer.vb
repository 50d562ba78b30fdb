Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xCompaniesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxCompanies As xCompaniesDataGrid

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
            Me.userControlDataGridxCompanies = New xCompaniesDataGrid
            CType(userControlDataGridxCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xCompanies", -1)
            Dim CompanyID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
            Dim CompanyName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyName")
            Dim CompanyCode_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyCode")
            Dim CompanyABN_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyABN")
            Dim CompanyDate_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyDate")
            Dim CompanyIsActive_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyIsActive")
            Dim CompanyNote_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyNote")
            Dim CompanyWebsite_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyWebsite")
            Dim CompanyTypeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyTypeID")
            Me.SuspendLayout()
            '
            'CompanyID_Column
            '
            Dim AppearanceForCompanyID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyIDDescription
            CompanyID_Column.Width = 100
            AppearanceForCompanyID.TextHAlign = Infragistics.Win.HAlign.Right
            CompanyID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CompanyID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CompanyID_Column.Format = ""
            CompanyID_Column.CellAppearance = AppearanceForCompanyID
            CompanyID_Column.Hidden = True
            '
            'CompanyName_Column
            '
            Dim AppearanceForCompanyName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyNameDescription
            CompanyName_Column.Width = 300
            CompanyName_Column.Format = ""
            CompanyName_Column.CellAppearance = AppearanceForCompanyName
            '
            'CompanyCode_Column
            '
            Dim AppearanceForCompanyCode As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyCode_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyCode_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyCode_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyCodeDescription
            CompanyCode_Column.Width = 300
            CompanyCode_Column.Format = ""
            CompanyCode_Column.CellAppearance = AppearanceForCompanyCode
            '
            'CompanyABN_Column
            '
            Dim AppearanceForCompanyABN As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyABN_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyABN_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyABN_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyABNDescription
            CompanyABN_Column.Width = 300
            CompanyABN_Column.Format = ""
            CompanyABN_Column.CellAppearance = AppearanceForCompanyABN
            '
            'CompanyDate_Column
            '
            Dim AppearanceForCompanyDate As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyDate_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyDate_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyDate_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyDateDescription
            CompanyDate_Column.Width = 100
            CompanyDate_Column.Format = ""
            CompanyDate_Column.CellAppearance = AppearanceForCompanyDate
            '
            'CompanyIsActive_Column
            '
            Dim AppearanceForCompanyIsActive As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyIsActive_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyIsActive_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyIsActive_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyIsActiveDescription
            CompanyIsActive_Column.Width = 80
            CompanyIsActive_Column.Format = ""
            CompanyIsActive_Column.CellAppearance = AppearanceForCompanyIsActive
            '
            'CompanyNote_Column
            '
            Dim AppearanceForCompanyNote As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyNote_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyNote_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyNote_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyNoteDescription
            CompanyNote_Column.Width = 300
            CompanyNote_Column.Format = ""
            CompanyNote_Column.CellAppearance = AppearanceForCompanyNote
            '
            'CompanyWebsite_Column
            '
            Dim AppearanceForCompanyWebsite As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyWebsite_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyWebsite_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyWebsite_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyWebsiteDescription
            CompanyWebsite_Column.Width = 300
            CompanyWebsite_Column.Format = ""
            CompanyWebsite_Column.CellAppearance = AppearanceForCompanyWebsite
            '
            'CompanyTypeID_Column
            '
            Dim AppearanceForCompanyTypeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyTypeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyTypeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyTypeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompaniesCompanyTypeIDDescription
            CompanyTypeID_Column.Width = 100
            AppearanceForCompanyTypeID.TextHAlign = Infragistics.Win.HAlign.Right
            CompanyTypeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CompanyTypeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CompanyTypeID_Column.Format = ""
            CompanyTypeID_Column.CellAppearance = AppearanceForCompanyTypeID
            UltraGridBand1.Columns.Add(CompanyName_Column)
            CompanyName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(CompanyCode_Column)
            CompanyCode_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(CompanyABN_Column)
            CompanyABN_Column.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(CompanyDate_Column)
            CompanyDate_Column.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(CompanyIsActive_Column)
            CompanyIsActive_Column.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(CompanyNote_Column)
            CompanyNote_Column.Header.VisiblePosition = 5
            UltraGridBand1.Columns.Add(CompanyWebsite_Column)
            CompanyWebsite_Column.Header.VisiblePosition = 6
            UltraGridBand1.Columns.Add(CompanyTypeID_Column)
            CompanyTypeID_Column.Header.VisiblePosition = 7
            UltraGridBand1.Columns.Add(CompanyID_Column)
            CompanyID_Column.Header.VisiblePosition = 8
            '
            'userControlDataGridxCompanies
            '
            Me.userControlDataGridxCompanies.Visible = True
            Me.userControlDataGridxCompanies.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxCompanies.Name = "userControlDataGridxCompanies"
            Me.userControlDataGridxCompanies.Tag = "xCompanies"
            Me.userControlDataGridxCompanies.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxCompanies.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxCompanies.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxCompanies.FillAtStartup = False
            Me.userControlDataGridxCompanies.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxCompanies.InitializeRow, AddressOf xCompaniesUserDataGrid_InitializeRow
            Me.userControlDataGridxCompanies.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xCompaniesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxCompanies})
            Me.Name = "xCompaniesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xCompaniesUserDataGrid_Load
            CType(Me.userControlDataGridxCompanies, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
