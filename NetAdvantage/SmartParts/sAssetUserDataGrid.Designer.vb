Namespace SmartParts
    Partial Class sAssetUserDataGrid
        Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

        'UserControl reemplaza a Dispose para limpiar la lista de componentes.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Requerido por el Diseñador de Windows Forms
        Private components As System.ComponentModel.IContainer = Nothing

#End Region

        Private Sub InitializeComponent()
            Me.userControlDataGridsAsset = New NetAdvantage.Controls.sAssetDataGrid()
            CType(Me.userControlDataGridsAsset, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim eaAsset_band As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
            Dim AssetID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
            Dim AssetSerialNo_col As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim AssetCategoryDescription_col As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim LocationName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
            Dim SiteName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
            Dim ConditionDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim AssetIsDisposed As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim DepartmentName As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim AssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn
            ConditionDescription = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
            AssetSerialNo_col = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
            DepartmentName = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
            AssetCategoryDescription_col = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
            AssetNo = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
            AssetIsDisposed = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
            Me.SuspendLayout()
            '
            'userControlDataGridsAsset
            '
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            AssetID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            AssetID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            AssetID_col.Header.Caption = StringResources.sAssetAssetIDDescription
            AssetID_col.Width = 99
            Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
            AssetID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
            AssetID_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AssetID_col.Format = ""
            AssetID_col.CellAppearance = Appearance1
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            LocationName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            LocationName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            LocationName.Header.Caption = StringResources.sAssetLocationNameDescription
            LocationName.Width = 296
            LocationName.Format = ""
            LocationName.CellAppearance = Appearance2
            Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            SiteName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            SiteName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            SiteName.Header.Caption = StringResources.sAssetSiteNameDescription
            SiteName.Width = 296
            SiteName.Format = ""
            SiteName.CellAppearance = Appearance19
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            ConditionDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            ConditionDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ConditionDescription.Header.Caption = StringResources.sAssetConditionDescriptionDescription
            ConditionDescription.Width = 296
            ConditionDescription.Format = ""
            ConditionDescription.CellAppearance = Appearance5
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            AssetSerialNo_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            AssetSerialNo_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            AssetSerialNo_col.Header.Caption = StringResources.sAssetAssetSerialNoDescription
            AssetSerialNo_col.Width = 296
            AssetSerialNo_col.Format = ""
            AssetSerialNo_col.CellAppearance = Appearance4
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            DepartmentName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            DepartmentName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            DepartmentName.Header.Caption = StringResources.sAssetDepartmentNameDescription
            DepartmentName.Width = 296
            DepartmentName.Format = ""
            DepartmentName.CellAppearance = Appearance6
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            AssetCategoryDescription_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            AssetCategoryDescription_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            AssetCategoryDescription_col.Header.Caption = StringResources.sAssetAssetCategoryDescriptionDescription
            AssetCategoryDescription_col.Width = 296
            AssetCategoryDescription_col.Format = ""
            AssetCategoryDescription_col.CellAppearance = Appearance3
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            AssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            AssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            AssetNo.Header.Caption = StringResources.sAssetAssetNoDescription
            AssetNo.Width = 296
            AssetNo.Format = ""
            AssetNo.CellAppearance = Appearance7
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            AssetIsDisposed.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            AssetIsDisposed.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            AssetIsDisposed.Header.Caption = StringResources.sAssetAssetIsDisposedDescription
            AssetIsDisposed.Width = 135
            AssetIsDisposed.Format = ""
            AssetIsDisposed.CellAppearance = Appearance8
            eaAsset_band.Columns.Add(AssetID_col)
            AssetID_col.Header.VisiblePosition = 0
            eaAsset_band.Columns.Add(LocationName)
            LocationName.Header.VisiblePosition = 1
            eaAsset_band.Columns.Add(SiteName)
            SiteName.Header.VisiblePosition = 2
            eaAsset_band.Columns.Add(ConditionDescription)
            ConditionDescription.Header.VisiblePosition = 3
            eaAsset_band.Columns.Add(AssetSerialNo_col)
            AssetSerialNo_col.Header.VisiblePosition = 4
            eaAsset_band.Columns.Add(DepartmentName)
            DepartmentName.Header.VisiblePosition = 5
            eaAsset_band.Columns.Add(AssetCategoryDescription_col)
            AssetCategoryDescription_col.Header.VisiblePosition = 6
            eaAsset_band.Columns.Add(AssetNo)
            AssetNo.Header.VisiblePosition = 7
            eaAsset_band.Columns.Add(AssetIsDisposed)
            AssetIsDisposed.Header.VisiblePosition = 8
            Me.userControlDataGridsAsset.Visible = True
            Me.userControlDataGridsAsset.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridsAsset.Name = "userControlDataGridsAsset"
            Me.userControlDataGridsAsset.Tag = "eaAsset"
            Me.userControlDataGridsAsset.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridsAsset.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridsAsset.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridsAsset.FillAtStartup = False
            Me.userControlDataGridsAsset.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            '
            'sAssetUserDataGrid
            '
            AddHandler Me.userControlDataGridsAsset.InitializeRow, AddressOf Me.sAssetUserDataGrid_InitializeRow
            Me.userControlDataGridsAsset.DisplayLayout.BandsSerializer.Add(eaAsset_band)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsAsset})
            Me.Name = "sAssetUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.sAssetUserDataGrid_Load
            CType(Me.userControlDataGridsAsset, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub 'InitializeComponent

        Private userControlDataGridsAsset As NetAdvantage.Controls.sAssetDataGrid

    End Class

End Namespace
