Namespace SmartParts
Partial Public Class vwMissingStockByLocationUserDataGrid
  Inherits System.Windows.Forms.UserControl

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

  Private userControlDataGridvwMissingStockByLocation As NetAdvantage.Controls.vwMissingStockByLocationDataGrid

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
  Private Sub InitializeComponent()
    Me.userControlDataGridvwMissingStockByLocation = New NetAdvantage.Controls.vwMissingStockByLocationDataGrid
    CType(Me.userControlDataGridvwMissingStockByLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim eaMissingStock_Band As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMissingStock", -1)
    Dim MissingStockID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MissingStockID")
    Dim AssetID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
    Dim AssetNo_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
    Dim MissingStockLocationID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MissingStockLocationID")
    Dim LocationName_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
    Dim SiteName_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
    Dim AssetSerialNo_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
    Dim DepartmentName_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
    Dim AssetCategoryDescription_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
    Dim AssetTypeName_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
    Me.SuspendLayout()
    Dim MissingStockID_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    MissingStockID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    MissingStockID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    MissingStockID_col.Header.Caption = StringResources.vwMissingStockByLocationMissingStockIDDescription
    MissingStockID_col.Width = 126
    MissingStockID_col_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    MissingStockID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
    MissingStockID_col.PromptChar = " "c
    MissingStockID_col.Format = ""
    MissingStockID_col.CellAppearance = MissingStockID_col_Appearance
    Dim AssetID_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    AssetID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    AssetID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    AssetID_col.Header.Caption = StringResources.vwMissingStockByLocationAssetIDDescription
    AssetID_col.Width = 99
    AssetID_col_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    AssetID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
    AssetID_col.PromptChar = " "c
    AssetID_col.Format = ""
    AssetID_col.CellAppearance = AssetID_col_Appearance
    Dim AssetNo_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    AssetNo_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    AssetNo_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    AssetNo_col.Header.Caption = StringResources.vwMissingStockByLocationAssetNoDescription
    AssetNo_col.Width = 296
    AssetNo_col.Format = ""
    AssetNo_col.CellAppearance = AssetNo_col_Appearance
    Dim MissingStockLocationID_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    MissingStockLocationID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    MissingStockLocationID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    MissingStockLocationID_col.Header.Caption = StringResources.vwMissingStockByLocationMissingStockLocationIDDescription
    MissingStockLocationID_col.Width = 186
    MissingStockLocationID_col_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    MissingStockLocationID_col.MaskInput = "{LOC}-nnnnn"
    MissingStockLocationID_col.PromptChar = " "c
    MissingStockLocationID_col.Format = ""
    MissingStockLocationID_col.CellAppearance = MissingStockLocationID_col_Appearance
    Dim LocationName_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    LocationName_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    LocationName_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    LocationName_col.Header.Caption = StringResources.vwMissingStockByLocationLocationNameDescription
    LocationName_col.Width = 296
    LocationName_col.Format = ""
    LocationName_col.CellAppearance = LocationName_col_Appearance
    Dim SiteName_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    SiteName_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    SiteName_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    SiteName_col.Header.Caption = StringResources.vwMissingStockByLocationSiteNameDescription
    SiteName_col.Width = 296
    SiteName_col.Format = ""
    SiteName_col.CellAppearance = SiteName_col_Appearance
    Dim AssetSerialNo_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    AssetSerialNo_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    AssetSerialNo_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    AssetSerialNo_col.Header.Caption = StringResources.vwMissingStockByLocationAssetSerialNoDescription
    AssetSerialNo_col.Width = 296
    AssetSerialNo_col.Format = ""
    AssetSerialNo_col.CellAppearance = AssetSerialNo_col_Appearance
    Dim DepartmentName_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    DepartmentName_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    DepartmentName_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    DepartmentName_col.Header.Caption = StringResources.vwMissingStockByLocationDepartmentNameDescription
    DepartmentName_col.Width = 296
    DepartmentName_col.Format = ""
    DepartmentName_col.CellAppearance = DepartmentName_col_Appearance
    Dim AssetCategoryDescription_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    AssetCategoryDescription_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    AssetCategoryDescription_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    AssetCategoryDescription_col.Header.Caption = StringResources.vwMissingStockByLocationAssetCategoryDescriptionDescription
    AssetCategoryDescription_col.Width = 296
    AssetCategoryDescription_col.Format = ""
    AssetCategoryDescription_col.CellAppearance = AssetCategoryDescription_col_Appearance
    Dim AssetTypeName_col_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    AssetTypeName_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    AssetTypeName_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
    AssetTypeName_col.Header.Caption = StringResources.vwMissingStockByLocationAssetTypeNameDescription
    AssetTypeName_col.Width = 296
    AssetTypeName_col.Format = ""
    AssetTypeName_col.CellAppearance = AssetTypeName_col_Appearance
    eaMissingStock_Band.Columns.Add(MissingStockID_col)
    MissingStockID_col.Header.VisiblePosition = 0
    eaMissingStock_Band.Columns.Add(AssetID_col)
    AssetID_col.Header.VisiblePosition = 1
    eaMissingStock_Band.Columns.Add(AssetNo_col)
    AssetNo_col.Header.VisiblePosition = 2
    eaMissingStock_Band.Columns.Add(MissingStockLocationID_col)
    MissingStockLocationID_col.Header.VisiblePosition = 3
    eaMissingStock_Band.Columns.Add(LocationName_col)
    LocationName_col.Header.VisiblePosition = 4
    eaMissingStock_Band.Columns.Add(SiteName_col)
    SiteName_col.Header.VisiblePosition = 5
    eaMissingStock_Band.Columns.Add(AssetSerialNo_col)
    AssetSerialNo_col.Header.VisiblePosition = 6
    eaMissingStock_Band.Columns.Add(DepartmentName_col)
    DepartmentName_col.Header.VisiblePosition = 7
    eaMissingStock_Band.Columns.Add(AssetCategoryDescription_col)
    AssetCategoryDescription_col.Header.VisiblePosition = 8
    eaMissingStock_Band.Columns.Add(AssetTypeName_col)
    AssetTypeName_col.Header.VisiblePosition = 9
    Me.userControlDataGridvwMissingStockByLocation.Visible = True
    Me.userControlDataGridvwMissingStockByLocation.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGridvwMissingStockByLocation.Name = "userControlDataGridvwMissingStockByLocation"
    Me.userControlDataGridvwMissingStockByLocation.Tag = "eaMissingStock"
    Me.userControlDataGridvwMissingStockByLocation.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGridvwMissingStockByLocation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGridvwMissingStockByLocation.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGridvwMissingStockByLocation.FillAtStartup = False
    Me.userControlDataGridvwMissingStockByLocation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    AddHandler userControlDataGridvwMissingStockByLocation.InitializeRow, AddressOf Me.vwMissingStockByLocationUserDataGrid_InitializeRow
    Me.userControlDataGridvwMissingStockByLocation.DisplayLayout.BandsSerializer.Add(eaMissingStock_Band)
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMissingStockByLocation})
    Me.Name = "vwMissingStockByLocationUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Load, AddressOf Me.vwMissingStockByLocationUserDataGrid_Load
    CType(Me.userControlDataGridvwMissingStockByLocation, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
End Namespace
