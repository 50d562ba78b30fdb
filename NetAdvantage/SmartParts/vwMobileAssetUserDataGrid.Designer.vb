Namespace SmartParts
Partial Class vwMobileAssetUserDataGrid
    Inherits System.Windows.Forms.UserControl


    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGridvwMobileAsset As NetAdvantage.Controls.vwMobileAssetDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwMobileAsset = New NetAdvantage.Controls.vwMobileAssetDataGrid
        CType(Me.userControlDataGridvwMobileAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileNewAsset", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileNewAssetID")
        Dim Appearance30 As Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance31 As Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance32 As Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance33 As Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetNo")
        Dim Appearance34 As Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance35 As Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance36 As Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetTypeCode")
        UltraGridColumn7 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetSiteBarcode")
        UltraGridColumn5 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetLocationCode")
        UltraGridColumn3 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetDescription")
        UltraGridColumn6 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetSerialNo")
        UltraGridColumn4 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetDepartmentCode")
        Me.SuspendLayout()
        '
        'eaMobileNewAsset.MobileNewAssetID
        '
        Appearance30 = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = NetAdvantage.StringResources.vwMobileAssetMobileNewAssetIDDescription
        UltraGridColumn1.Width = 146
        Appearance30.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance30
        '
        'eaMobileNewAsset.NewAssetNo
        '
        Appearance31 = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetNoDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance31
        '
        'eaMobileNewAsset.NewAssetTypeCode
        '
        Dim Appearance32a As Infragistics.Win.Appearance
        Appearance32a = New Infragistics.Win.Appearance
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn8.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetTypeCodeDescription
        UltraGridColumn8.Width = 296
        UltraGridColumn8.Format = ""
        UltraGridColumn8.CellAppearance = Appearance32a
        '
        'eaMobileNewAsset.NewAssetSiteBarcode
        '
        Appearance32 = New Infragistics.Win.Appearance
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn7.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetSiteBarcodeDescription
        UltraGridColumn7.Width = 296
        UltraGridColumn7.Format = ""
        UltraGridColumn7.CellAppearance = Appearance32
        '
        'eaMobileNewAsset.NewAssetLocationCode
        '
        Appearance33 = New Infragistics.Win.Appearance
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn5.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetLocationCodeDescription
        UltraGridColumn5.Width = 296
        UltraGridColumn5.Format = ""
        UltraGridColumn5.CellAppearance = Appearance33
        '
        'eaMobileNewAsset.NewAssetDescription
        '
        Appearance34 = New Infragistics.Win.Appearance
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetDescriptionDescription
        UltraGridColumn3.Width = 296
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance34
        '
        'eaMobileNewAsset.NewAssetSerialNo
        '
        Appearance35 = New Infragistics.Win.Appearance
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn6.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetSerialNoDescription
        UltraGridColumn6.Width = 296
        UltraGridColumn6.Format = ""
        UltraGridColumn6.CellAppearance = Appearance35
        '
        'eaMobileNewAsset.NewAssetDepartmentCode
        '
        Appearance36 = New Infragistics.Win.Appearance
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = NetAdvantage.StringResources.vwMobileAssetNewAssetDepartmentCodeDescription
        UltraGridColumn4.Width = 296
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance36
        '
        'eaMobileNewAsset
        '
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn8)
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn7)
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn5)
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 5
        UltraGridBand1.Columns.Add(UltraGridColumn6)
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 7
        '
        'userControlDataGridvwMobileAsset
        '
        Me.userControlDataGridvwMobileAsset.Visible = True
        Me.userControlDataGridvwMobileAsset.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMobileAsset.Name = "userControlDataGridvwMobileAsset"
        Me.userControlDataGridvwMobileAsset.Tag = "eaMobileNewAsset"
        Me.userControlDataGridvwMobileAsset.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwMobileAsset.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwMobileAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMobileAsset.FillAtStartup = False
        Me.userControlDataGridvwMobileAsset.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwMobileAsset.InitializeRow, AddressOf Me.vwMobileAssetUserDataGrid_InitializeRow
        Me.userControlDataGridvwMobileAsset.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'vwMobileAssetUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMobileAsset})
        Me.Name = "vwMobileAssetUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwMobileAssetUserDataGrid_Load
        CType(Me.userControlDataGridvwMobileAsset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
