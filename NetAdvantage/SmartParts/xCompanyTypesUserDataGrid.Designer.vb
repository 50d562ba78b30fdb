Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xCompanyTypesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxCompanyTypes As xCompanyTypesDataGrid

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
            Me.userControlDataGridxCompanyTypes = New xCompanyTypesDataGrid
            CType(userControlDataGridxCompanyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xCompanyTypes", -1)
            Dim CompanyTypeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyTypeID")
            Dim CompanyTypeName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyTypeName")
            Dim CompanyTypeShow_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyTypeShow")
            Me.SuspendLayout()
            '
            'CompanyTypeID_Column
            '
            Dim AppearanceForCompanyTypeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyTypeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyTypeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyTypeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompanyTypesCompanyTypeIDDescription
            CompanyTypeID_Column.Width = 100
            AppearanceForCompanyTypeID.TextHAlign = Infragistics.Win.HAlign.Right
            CompanyTypeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CompanyTypeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CompanyTypeID_Column.Format = ""
            CompanyTypeID_Column.CellAppearance = AppearanceForCompanyTypeID
            CompanyTypeID_Column.Hidden = True
            '
            'CompanyTypeName_Column
            '
            Dim AppearanceForCompanyTypeName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyTypeName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyTypeName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyTypeName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompanyTypesCompanyTypeNameDescription
            CompanyTypeName_Column.Width = 300
            CompanyTypeName_Column.Format = ""
            CompanyTypeName_Column.CellAppearance = AppearanceForCompanyTypeName
            '
            'CompanyTypeShow_Column
            '
            Dim AppearanceForCompanyTypeShow As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyTypeShow_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyTypeShow_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyTypeShow_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xCompanyTypesCompanyTypeShowDescription
            CompanyTypeShow_Column.Width = 80
            CompanyTypeShow_Column.Format = ""
            CompanyTypeShow_Column.CellAppearance = AppearanceForCompanyTypeShow
            UltraGridBand1.Columns.Add(CompanyTypeName_Column)
            CompanyTypeName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(CompanyTypeShow_Column)
            CompanyTypeShow_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(CompanyTypeID_Column)
            CompanyTypeID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxCompanyTypes
            '
            Me.userControlDataGridxCompanyTypes.Visible = True
            Me.userControlDataGridxCompanyTypes.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxCompanyTypes.Name = "userControlDataGridxCompanyTypes"
            Me.userControlDataGridxCompanyTypes.Tag = "xCompanyTypes"
            Me.userControlDataGridxCompanyTypes.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxCompanyTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxCompanyTypes.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxCompanyTypes.FillAtStartup = False
            Me.userControlDataGridxCompanyTypes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxCompanyTypes.InitializeRow, AddressOf xCompanyTypesUserDataGrid_InitializeRow
            Me.userControlDataGridxCompanyTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xCompanyTypesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxCompanyTypes})
            Me.Name = "xCompanyTypesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xCompanyTypesUserDataGrid_Load
            CType(Me.userControlDataGridxCompanyTypes, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
