Namespace SmartParts
Partial Public Class vwAssetTypeUserDataGrid
   Inherits System.Windows.Forms.UserControl

	Private components As System.ComponentModel.IContainer = Nothing
    Private userControlDataGridvwAssetType As NetAdvantage.Controls.vwAssetTypeDataGrid

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetType", -1)
        Dim ColumnAssetCategoryID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetManufacturerID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetManufacturerID")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeCheckoutLength As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeCheckoutLength")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeHeight As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeHeight")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeWeight As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeWeight")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeWidth As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeWidth")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnCompanyID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeLength As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeLength")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeModel As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeModel")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ColumnAssetTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeID")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Me.userControlDataGridvwAssetType = New NetAdvantage.Controls.vwAssetTypeDataGrid
		CType(Me.userControlDataGridvwAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'userControlDataGridvwAssetType
		'
		ColumnAssetTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeID.Header.Caption = StringResources.vwAssetTypeAssetTypeIDDescription
		ColumnAssetTypeID.Width = 105
		Appearance12.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
		ColumnAssetTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetTypeID.Format = ""
		ColumnAssetTypeID.CellAppearance = Appearance12
		ColumnAssetTypeName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeName.Header.Caption = StringResources.vwAssetTypeAssetTypeNameDescription
		ColumnAssetTypeName.Width = 296
		ColumnAssetTypeName.Format = ""
		ColumnAssetTypeName.CellAppearance = Appearance11
		ColumnAssetTypeDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeDescription.Header.Caption = StringResources.vwAssetTypeAssetTypeDescriptionDescription
		ColumnAssetTypeDescription.Width = 296
		ColumnAssetTypeDescription.Format = ""
		ColumnAssetTypeDescription.CellAppearance = Appearance10
		ColumnAssetTypeModel.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeModel.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeModel.Header.Caption = StringResources.vwAssetTypeAssetTypeModelDescription
		ColumnAssetTypeModel.Width = 296
		ColumnAssetTypeModel.Format = ""
		ColumnAssetTypeModel.CellAppearance = Appearance9
		ColumnAssetTypeLength.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeLength.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeLength.Header.Caption = StringResources.vwAssetTypeAssetTypeLengthDescription
		ColumnAssetTypeLength.Width = 132
		Appearance8.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetTypeLength.MaskInput = "{LOC}-nnnnn"
		ColumnAssetTypeLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetTypeLength.Format = ""
		ColumnAssetTypeLength.CellAppearance = Appearance8
		ColumnCompanyID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnCompanyID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnCompanyID.Header.Caption = StringResources.vwAssetTypeCompanyIDDescription
		ColumnCompanyID.Width = 99
		Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnCompanyID.MaskInput = "{LOC}-nnnnnnnnnnnn"
		ColumnCompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnCompanyID.Format = ""
		ColumnCompanyID.CellAppearance = Appearance7
		ColumnAssetTypeWidth.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeWidth.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeWidth.Header.Caption = StringResources.vwAssetTypeAssetTypeWidthDescription
		ColumnAssetTypeWidth.Width = 126
		Appearance6.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetTypeWidth.MaskInput = "{LOC}-nnnnn"
		ColumnAssetTypeWidth.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetTypeWidth.Format = ""
		ColumnAssetTypeWidth.CellAppearance = Appearance6
		ColumnAssetTypeHeight.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeHeight.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeHeight.Header.Caption = StringResources.vwAssetTypeAssetTypeHeightDescription
		ColumnAssetTypeHeight.Width = 132
		Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetTypeHeight.MaskInput = "{LOC}-nnnnn"
		ColumnAssetTypeHeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetTypeHeight.Format = ""
		ColumnAssetTypeHeight.CellAppearance = Appearance4
		ColumnAssetTypeWeight.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeWeight.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeWeight.Header.Caption = StringResources.vwAssetTypeAssetTypeWeightDescription
		ColumnAssetTypeWeight.Width = 132
		Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetTypeWeight.MaskInput = "{LOC}-nnnnn"
		ColumnAssetTypeWeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetTypeWeight.Format = ""
		ColumnAssetTypeWeight.CellAppearance = Appearance3
		ColumnAssetTypeCheckoutLength.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetTypeCheckoutLength.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetTypeCheckoutLength.Header.Caption = StringResources.vwAssetTypeAssetTypeCheckoutLengthDescription
		ColumnAssetTypeCheckoutLength.Width = 193
		Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetTypeCheckoutLength.MaskInput = "{LOC}-nnnnn"
		ColumnAssetTypeCheckoutLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetTypeCheckoutLength.Format = ""
		ColumnAssetTypeCheckoutLength.CellAppearance = Appearance2
		ColumnAssetCategoryID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetCategoryID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetCategoryID.Header.Caption = StringResources.vwAssetTypeAssetCategoryIDDescription
		ColumnAssetCategoryID.Width = 132
		Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetCategoryID.MaskInput = "{LOC}-nnnnnnnnnnnn"
		ColumnAssetCategoryID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetCategoryID.Format = ""
		ColumnAssetCategoryID.CellAppearance = Appearance1
		ColumnAssetManufacturerID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		ColumnAssetManufacturerID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		ColumnAssetManufacturerID.Header.Caption = StringResources.vwAssetTypeAssetManufacturerIDDescription
		ColumnAssetManufacturerID.Width = 159
		Appearance5.TextHAlign = Infragistics.Win.HAlign.Right
		ColumnAssetManufacturerID.MaskInput = "{LOC}-nnnnn"
		ColumnAssetManufacturerID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		ColumnAssetManufacturerID.Format = ""
		ColumnAssetManufacturerID.CellAppearance = Appearance5
		Band0.Columns.Add(ColumnAssetTypeID)
		ColumnAssetTypeID.Header.VisiblePosition = 0
		Band0.Columns.Add(ColumnAssetTypeName)
		ColumnAssetTypeName.Header.VisiblePosition = 1
		Band0.Columns.Add(ColumnAssetTypeDescription)
		ColumnAssetTypeDescription.Header.VisiblePosition = 2
		Band0.Columns.Add(ColumnAssetTypeModel)
		ColumnAssetTypeModel.Header.VisiblePosition = 3
		Band0.Columns.Add(ColumnAssetTypeLength)
		ColumnAssetTypeLength.Header.VisiblePosition = 4
		Band0.Columns.Add(ColumnCompanyID)
		ColumnCompanyID.Header.VisiblePosition = 5
		Band0.Columns.Add(ColumnAssetTypeWidth)
		ColumnAssetTypeWidth.Header.VisiblePosition = 6
		Band0.Columns.Add(ColumnAssetTypeHeight)
		ColumnAssetTypeHeight.Header.VisiblePosition = 7
		Band0.Columns.Add(ColumnAssetTypeWeight)
		ColumnAssetTypeWeight.Header.VisiblePosition = 8
		Band0.Columns.Add(ColumnAssetTypeCheckoutLength)
		ColumnAssetTypeCheckoutLength.Header.VisiblePosition = 9
		Band0.Columns.Add(ColumnAssetCategoryID)
		ColumnAssetCategoryID.Header.VisiblePosition = 10
		Band0.Columns.Add(ColumnAssetManufacturerID)
		ColumnAssetManufacturerID.Header.VisiblePosition = 11
		Me.userControlDataGridvwAssetType.Visible = True
		Me.userControlDataGridvwAssetType.Location = New System.Drawing.Point(0, 0)
		Me.userControlDataGridvwAssetType.Name = "userControlDataGridvwAssetType"
		Me.userControlDataGridvwAssetType.Tag = "eaAssetType"
		Me.userControlDataGridvwAssetType.Size = New System.Drawing.Size(512, 324)
		Me.userControlDataGridvwAssetType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
		Me.userControlDataGridvwAssetType.Dock = System.Windows.Forms.DockStyle.Fill
		Me.userControlDataGridvwAssetType.FillAtStartup = False
		Me.userControlDataGridvwAssetType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
		AddHandler Me.userControlDataGridvwAssetType.InitializeRow, AddressOf Me.vwAssetTypeUserDataGrid_InitializeRow
		Me.userControlDataGridvwAssetType.DisplayLayout.BandsSerializer.Add(Band0)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAssetType})
		Me.Name = "vwAssetTypeUserDataGrid"
		Me.Size = New System.Drawing.Size(512, 324)
		AddHandler Me.Load, AddressOf Me.vwAssetTypeUserDataGrid_Load
		CType(Me.userControlDataGridvwAssetType, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
End Namespace
