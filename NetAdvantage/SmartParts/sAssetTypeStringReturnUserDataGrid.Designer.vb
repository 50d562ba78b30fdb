Namespace SmartParts
Partial Class sAssetTypeStringReturnUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: el Control Designer necesita el siguiente procedimiento
    'Puede modificarse usando el Control Designer.
    'No lo modifique con el editor de c├│digo.
    Private userControlDataGridsAssetTypeStringReturn As NetAdvantage.Controls.sAssetTypeStringReturnDataGrid
    Private Sub InitializeComponent()
        Me.userControlDataGridsAssetTypeStringReturn = New NetAdvantage.Controls.sAssetTypeStringReturnDataGrid
        CType(Me.userControlDataGridsAssetTypeStringReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim eaAssetType_töBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetType", -1)
        Dim AssetTypeID_töColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeID")
        Dim AssetTypeID_töAppearance As Infragistics.Win.Appearance
        Dim AssetTypeDescription_töColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim AssetTypeDescription_töAppearance As Infragistics.Win.Appearance
        Dim AssetTypeModel_töColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeModel")
        Dim AssetTypeModel_töAppearance As Infragistics.Win.Appearance
        Dim AssetCategoryDescription_töColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        Dim AssetCategoryDescription_töAppearance As Infragistics.Win.Appearance
        Dim AssetManufacturerID_töColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetManufacturerID")
        Dim AssetManufacturerID_töAppearance As Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'userControlDataGridsAssetTypeStringReturn
        '
        AssetTypeID_töAppearance = New Infragistics.Win.Appearance
        AssetTypeID_töColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AssetTypeID_töColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnterElement
        AssetTypeID_töColumn.Header.Caption = NetAdvantage.StringResources.sAssetTypeStringReturnAssetTypeIDDescription
        AssetTypeID_töColumn.Width = 105
        AssetTypeID_töAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        AssetTypeID_töColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetTypeID_töColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeID_töColumn.Format = ""
        AssetTypeID_töColumn.CellAppearance = AssetTypeID_töAppearance
        AssetTypeID_töColumn.Hidden = True
        AssetTypeDescription_töAppearance = New Infragistics.Win.Appearance
        AssetTypeDescription_töColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AssetTypeDescription_töColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnterElement
        AssetTypeDescription_töColumn.Header.Caption = NetAdvantage.StringResources.sAssetTypeStringReturnAssetTypeDescriptionDescription
        AssetTypeDescription_töColumn.Width = 296
        AssetTypeDescription_töColumn.Format = ""
        AssetTypeDescription_töColumn.CellAppearance = AssetTypeDescription_töAppearance
        AssetTypeModel_töAppearance = New Infragistics.Win.Appearance
        AssetTypeModel_töColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AssetTypeModel_töColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnterElement
        AssetTypeModel_töColumn.Header.Caption = NetAdvantage.StringResources.sAssetTypeStringReturnAssetTypeModelDescription
        AssetTypeModel_töColumn.Width = 296
        AssetTypeModel_töColumn.Format = ""
        AssetTypeModel_töColumn.CellAppearance = AssetTypeModel_töAppearance
        AssetCategoryDescription_töAppearance = New Infragistics.Win.Appearance
        AssetCategoryDescription_töColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AssetCategoryDescription_töColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnterElement
        AssetCategoryDescription_töColumn.Header.Caption = NetAdvantage.StringResources.sAssetTypeStringReturnAssetCategoryDescriptionDescription
        AssetCategoryDescription_töColumn.Width = 296
        AssetCategoryDescription_töColumn.Format = ""
        AssetCategoryDescription_töColumn.CellAppearance = AssetCategoryDescription_töAppearance
        AssetManufacturerID_töAppearance = New Infragistics.Win.Appearance
        AssetManufacturerID_töColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AssetManufacturerID_töColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnterElement
        AssetManufacturerID_töColumn.Header.Caption = NetAdvantage.StringResources.sAssetTypeStringReturnAssetManufacturerIDDescription
        AssetManufacturerID_töColumn.Width = 159
        AssetManufacturerID_töAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        AssetManufacturerID_töColumn.MaskInput = "{LOC}-nnnnn"
        AssetManufacturerID_töColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetManufacturerID_töColumn.Format = ""
        AssetManufacturerID_töColumn.CellAppearance = AssetManufacturerID_töAppearance
        eaAssetType_töBand.Columns.Add(AssetTypeDescription_töColumn)
        AssetTypeDescription_töColumn.Header.VisiblePosition = 0
        eaAssetType_töBand.Columns.Add(AssetTypeModel_töColumn)
        AssetTypeModel_töColumn.Header.VisiblePosition = 1
        eaAssetType_töBand.Columns.Add(AssetCategoryDescription_töColumn)
        AssetCategoryDescription_töColumn.Header.VisiblePosition = 2
        eaAssetType_töBand.Columns.Add(AssetManufacturerID_töColumn)
        AssetManufacturerID_töColumn.Header.VisiblePosition = 3
        eaAssetType_töBand.Columns.Add(AssetTypeID_töColumn)
        AssetTypeID_töColumn.Header.VisiblePosition = 4
        Me.userControlDataGridsAssetTypeStringReturn.Visible = True
        Me.userControlDataGridsAssetTypeStringReturn.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsAssetTypeStringReturn.Name = "userControlDataGridsAssetTypeStringReturn"
        Me.userControlDataGridsAssetTypeStringReturn.Tag = "eaAssetType"
        Me.userControlDataGridsAssetTypeStringReturn.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridsAssetTypeStringReturn.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridsAssetTypeStringReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsAssetTypeStringReturn.FillAtStartup = False
        Me.userControlDataGridsAssetTypeStringReturn.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridsAssetTypeStringReturn.InitializeRow, AddressOf Me.sAssetTypeStringReturnUserDataGrid_InitializeRow
        Me.userControlDataGridsAssetTypeStringReturn.DisplayLayout.BandsSerializer.Add(eaAssetType_töBand)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsAssetTypeStringReturn})
        Me.Name = "sAssetTypeStringReturnUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.sAssetTypeStringReturnUserDataGrid_Load
        CType(Me.userControlDataGridsAssetTypeStringReturn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
