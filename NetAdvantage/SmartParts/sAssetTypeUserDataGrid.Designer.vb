Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Namespace SmartParts
Partial Class sAssetTypeUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "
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
    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGridsAssetType As NetAdvantage.Controls.sAssetTypeDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridsAssetType = New NetAdvantage.Controls.sAssetTypeDataGrid
        CType(Me.userControlDataGridsAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim sAssetTypeDataGridWrapper1_Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetType", -1)
        Dim AssetTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeID")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeModel As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeModel")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeLength As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeLength")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeWidth As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeWidth")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeHeight As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeHeight")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeWeight As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeWeight")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeCheckoutLength As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeCheckoutLength")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetCategoryID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetManufacturerID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetManufacturerID")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CompanyID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'Appearance1
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetTypeID
        '
        AssetTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeID.Header.Caption = StringResources.sAssetTypeAssetTypeIDDescription
        AssetTypeID.Width = 105
        AssetTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeID.Format = ""
        AssetTypeID.CellAppearance = Appearance1
        '
        'AssetTypeName
        '
        AssetTypeName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeName.Header.Caption = StringResources.sAssetTypeAssetTypeNameDescription
        AssetTypeName.Width = 296
        AssetTypeName.Format = ""
        AssetTypeName.CellAppearance = Appearance13
        '
        'AssetTypeDescription
        '
        AssetTypeDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeDescription.Header.Caption = StringResources.sAssetTypeAssetTypeDescriptionDescription
        AssetTypeDescription.Width = 296
        AssetTypeDescription.Format = ""
        AssetTypeDescription.CellAppearance = Appearance8
        '
        'AssetTypeModel
        '
        AssetTypeModel.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeModel.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeModel.Header.Caption = StringResources.sAssetTypeAssetTypeModelDescription
        AssetTypeModel.Width = 296
        AssetTypeModel.Format = ""
        AssetTypeModel.CellAppearance = Appearance24
        '
        'Appearance19
        '
        Appearance19.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetTypeLength
        '
        AssetTypeLength.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeLength.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeLength.Header.Caption = StringResources.sAssetTypeAssetTypeLengthDescription
        AssetTypeLength.Width = 132
        AssetTypeLength.MaskInput = "{LOC}-nnnnn"
        AssetTypeLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeLength.Format = ""
        AssetTypeLength.CellAppearance = Appearance19
        '
        'Appearance20
        '
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetTypeWidth
        '
        AssetTypeWidth.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeWidth.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeWidth.Header.Caption = StringResources.sAssetTypeAssetTypeWidthDescription
        AssetTypeWidth.Width = 126
        AssetTypeWidth.MaskInput = "{LOC}-nnnnn"
        AssetTypeWidth.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeWidth.Format = ""
        AssetTypeWidth.CellAppearance = Appearance20
        '
        'Appearance18
        '
        Appearance18.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetTypeHeight
        '
        AssetTypeHeight.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeHeight.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeHeight.Header.Caption = StringResources.sAssetTypeAssetTypeHeightDescription
        AssetTypeHeight.Width = 132
        AssetTypeHeight.MaskInput = "{LOC}-nnnnn"
        AssetTypeHeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeHeight.Format = ""
        AssetTypeHeight.CellAppearance = Appearance18
        '
        'Appearance9
        '
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetTypeWeight
        '
        AssetTypeWeight.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeWeight.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeWeight.Header.Caption = StringResources.sAssetTypeAssetTypeWeightDescription
        AssetTypeWeight.Width = 132
        AssetTypeWeight.MaskInput = "{LOC}-nnnnn"
        AssetTypeWeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeWeight.Format = ""
        AssetTypeWeight.CellAppearance = Appearance9
        '
        'Appearance4
        '
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetTypeCheckoutLength
        '
        AssetTypeCheckoutLength.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetTypeCheckoutLength.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeCheckoutLength.Header.Caption = StringResources.sAssetTypeAssetTypeCheckoutLengthDescription
        AssetTypeCheckoutLength.Width = 193
        AssetTypeCheckoutLength.MaskInput = "{LOC}-nnnnn"
        AssetTypeCheckoutLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeCheckoutLength.Format = ""
        AssetTypeCheckoutLength.CellAppearance = Appearance4
        '
        'Appearance7
        '
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetCategoryID
        '
        AssetCategoryID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetCategoryID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetCategoryID.Header.Caption = StringResources.sAssetTypeAssetCategoryIDDescription
        AssetCategoryID.Width = 132
        AssetCategoryID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetCategoryID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetCategoryID.Format = ""
        AssetCategoryID.CellAppearance = Appearance7
        '
        'Appearance10
        '
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'AssetManufacturerID
        '
        AssetManufacturerID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetManufacturerID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetManufacturerID.Header.Caption = StringResources.sAssetTypeAssetManufacturerIDDescription
        AssetManufacturerID.Width = 159
        AssetManufacturerID.MaskInput = "{LOC}-nnnnn"
        AssetManufacturerID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetManufacturerID.Format = ""
        AssetManufacturerID.CellAppearance = Appearance10
        '
        'Appearance11
        '
        Appearance11.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'CompanyID
        '
        CompanyID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        CompanyID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        CompanyID.Header.Caption = StringResources.sAssetTypeCompanyIDDescription
        CompanyID.Width = 99
        CompanyID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        CompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CompanyID.Format = ""
        CompanyID.CellAppearance = Appearance11
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeID)
        AssetTypeID.Header.VisiblePosition = 0
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeName)
        AssetTypeName.Header.VisiblePosition = 1
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeDescription)
        AssetTypeDescription.Header.VisiblePosition = 2
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeModel)
        AssetTypeModel.Header.VisiblePosition = 3
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeLength)
        AssetTypeLength.Header.VisiblePosition = 4
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeWidth)
        AssetTypeWidth.Header.VisiblePosition = 5
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeHeight)
        AssetTypeHeight.Header.VisiblePosition = 6
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeWeight)
        AssetTypeWeight.Header.VisiblePosition = 7
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetTypeCheckoutLength)
        AssetTypeCheckoutLength.Header.VisiblePosition = 8
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetCategoryID)
        AssetCategoryID.Header.VisiblePosition = 9
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(AssetManufacturerID)
        AssetManufacturerID.Header.VisiblePosition = 10
        sAssetTypeDataGridWrapper1_Band0.Columns.Add(CompanyID)
        CompanyID.Header.VisiblePosition = 11
        '
        'userControlDataGridsAssetType
        '
        Me.userControlDataGridsAssetType.Visible = True
        Me.userControlDataGridsAssetType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsAssetType.Name = "userControlDataGridsAssetType"
        Me.userControlDataGridsAssetType.Tag = "eaAssetType"
        Me.userControlDataGridsAssetType.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridsAssetType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridsAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsAssetType.FillAtStartup = False
        Me.userControlDataGridsAssetType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridsAssetType.InitializeRow, AddressOf Me.sAssetTypeUserDataGrid_InitializeRow
        Me.userControlDataGridsAssetType.DisplayLayout.BandsSerializer.Add(sAssetTypeDataGridWrapper1_Band0)
        '
        'sAssetTypeUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {userControlDataGridsAssetType})
        Me.Name = "sAssetTypeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.sAssetTypeUserDataGrid_Load
        CType(Me.userControlDataGridsAssetType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class

End Namespace
