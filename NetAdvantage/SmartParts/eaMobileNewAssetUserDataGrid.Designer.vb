Namespace SmartParts
Partial Class eaMobileNewAssetUserDataGrid

    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGrideaMobileNewAsset As NetAdvantage.Controls.eaMobileNewAssetDataGrid

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    Private Sub InitializeComponent()
        Me.userControlDataGrideaMobileNewAsset = New NetAdvantage.Controls.eaMobileNewAssetDataGrid
        CType(Me.userControlDataGrideaMobileNewAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileNewAsset", -1)
        Dim columnMobileNewAssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileNewAssetID")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetNo")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetTypeCode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetTypeCode")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetSiteBarcode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetSiteBarcode")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetLocationCode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetLocationCode")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetDescription")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetSerialNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetSerialNo")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim columnNewAssetDepartmentCode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetDepartmentCode")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'columnMobileNewAssetID
        '
        columnMobileNewAssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnMobileNewAssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnMobileNewAssetID.Header.Caption = StringResources.eaMobileNewAssetMobileNewAssetIDDescription
        columnMobileNewAssetID.Width = 146
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        columnMobileNewAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        columnMobileNewAssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        columnMobileNewAssetID.Format = ""
        columnMobileNewAssetID.CellAppearance = Appearance1
        columnMobileNewAssetID.Hidden = True
        '
        'columnNewAssetNo
        '
        columnNewAssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetNo.Header.Caption = StringResources.eaMobileNewAssetNewAssetNoDescription
        columnNewAssetNo.Width = 296
        columnNewAssetNo.Format = ""
        columnNewAssetNo.CellAppearance = Appearance2
        '
        'columnNewAssetTypeCode
        '
        columnNewAssetTypeCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetTypeCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetTypeCode.Header.Caption = StringResources.eaMobileNewAssetNewAssetTypeCodeDescription
        columnNewAssetTypeCode.Width = 296
        columnNewAssetTypeCode.Format = ""
        columnNewAssetTypeCode.CellAppearance = Appearance3
        '
        'columnNewAssetSiteBarcode
        '
        columnNewAssetSiteBarcode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetSiteBarcode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetSiteBarcode.Header.Caption = StringResources.eaMobileNewAssetNewAssetSiteBarcodeDescription
        columnNewAssetSiteBarcode.Width = 296
        columnNewAssetSiteBarcode.Format = ""
        columnNewAssetSiteBarcode.CellAppearance = Appearance4
        '
        'columnNewAssetLocationCode
        '
        columnNewAssetLocationCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetLocationCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetLocationCode.Header.Caption = StringResources.eaMobileNewAssetNewAssetLocationCodeDescription
        columnNewAssetLocationCode.Width = 296
        columnNewAssetLocationCode.Format = ""
        columnNewAssetLocationCode.CellAppearance = Appearance5
        '
        'columnNewAssetDescription
        '
        columnNewAssetDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetDescription.Header.Caption = StringResources.eaMobileNewAssetNewAssetDescriptionDescription
        columnNewAssetDescription.Width = 296
        columnNewAssetDescription.Format = ""
        columnNewAssetDescription.CellAppearance = Appearance6
        '
        'columnNewAssetSerialNo
        '
        columnNewAssetSerialNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetSerialNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetSerialNo.Header.Caption = StringResources.eaMobileNewAssetNewAssetSerialNoDescription
        columnNewAssetSerialNo.Width = 296
        columnNewAssetSerialNo.Format = ""
        columnNewAssetSerialNo.CellAppearance = Appearance7
        '
        'columnNewAssetDepartmentCode
        '
        columnNewAssetDepartmentCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        columnNewAssetDepartmentCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        columnNewAssetDepartmentCode.Header.Caption = StringResources.eaMobileNewAssetNewAssetDepartmentCodeDescription
        columnNewAssetDepartmentCode.Width = 296
        columnNewAssetDepartmentCode.Format = ""
        columnNewAssetDepartmentCode.CellAppearance = Appearance8
        UltraGridBand1.Columns.Add(columnNewAssetNo)
        columnNewAssetNo.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(columnNewAssetTypeCode)
        columnNewAssetTypeCode.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(columnNewAssetSiteBarcode)
        columnNewAssetSiteBarcode.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(columnNewAssetLocationCode)
        columnNewAssetLocationCode.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(columnNewAssetDescription)
        columnNewAssetDescription.Header.VisiblePosition = 4
        UltraGridBand1.Columns.Add(columnNewAssetSerialNo)
        columnNewAssetSerialNo.Header.VisiblePosition = 5
        UltraGridBand1.Columns.Add(columnNewAssetDepartmentCode)
        columnNewAssetDepartmentCode.Header.VisiblePosition = 6
        UltraGridBand1.Columns.Add(columnMobileNewAssetID)
        columnMobileNewAssetID.Header.VisiblePosition = 7
        '
        'userControlDataGrideaMobileNewAsset
        '
        Me.userControlDataGrideaMobileNewAsset.Visible = True
        Me.userControlDataGrideaMobileNewAsset.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMobileNewAsset.Name = "userControlDataGrideaMobileNewAsset"
        Me.userControlDataGrideaMobileNewAsset.Tag = "eaMobileNewAsset"
        Me.userControlDataGrideaMobileNewAsset.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMobileNewAsset.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMobileNewAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileNewAsset.FillAtStartup = False
        Me.userControlDataGrideaMobileNewAsset.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaMobileNewAsset.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.eaMobileNewAssetUserDataGrid_InitializeRow)
        Me.userControlDataGrideaMobileNewAsset.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileNewAsset})
        Me.Name = "eaMobileNewAssetUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaMobileNewAssetUserDataGrid_Load
        CType(Me.userControlDataGrideaMobileNewAsset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
