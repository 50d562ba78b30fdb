Namespace SmartParts
Partial Public Class vwAssetTypeMobileUserDataGrid
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    Private userControlDataGridvwAssetTypeMobile As NetAdvantage.Controls.vwAssetTypeMobileDataGrid

    Private Sub InitializeComponent()
        userControlDataGridvwAssetTypeMobile = New NetAdvantage.Controls.vwAssetTypeMobileDataGrid
        DirectCast(userControlDataGridvwAssetTypeMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileNewAssetType", -1)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance23 As Infragistics.Win.Appearance
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance28 As Infragistics.Win.Appearance
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetTypeBarcode")
        Dim Appearance24 As Infragistics.Win.Appearance
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetTypeDescription")
        Dim Appearance25 As Infragistics.Win.Appearance
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewCODuration")
        UltraGridColumn21 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        UltraGridColumn23 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileNewAssetTypeID")
        Me.SuspendLayout()
        Appearance24 = New Infragistics.Win.Appearance
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn24.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn24.Header.Caption = StringResources.vwAssetTypeMobileNewAssetTypeBarcodeDescription
        UltraGridColumn24.Width = 296
        UltraGridColumn24.Format = ""
        UltraGridColumn24.CellAppearance = Appearance24
        Appearance25 = New Infragistics.Win.Appearance
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn25.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn25.Header.Caption = StringResources.vwAssetTypeMobileNewAssetTypeDescriptionDescription
        UltraGridColumn25.Width = 296
        UltraGridColumn25.Format = ""
        UltraGridColumn25.CellAppearance = Appearance25
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn26.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn26.Header.Caption = StringResources.vwAssetTypeMobileNewCODurationDescription
        UltraGridColumn26.Width = 119
        Appearance26.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn26.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn26.PromptChar = " "c
        UltraGridColumn26.Format = ""
        UltraGridColumn26.CellAppearance = Appearance26
        Appearance23 = New Infragistics.Win.Appearance
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn21.Header.Caption = StringResources.vwAssetTypeMobileAssetCategoryDescriptionDescription
        UltraGridColumn21.Width = 296
        UltraGridColumn21.Format = ""
        UltraGridColumn21.CellAppearance = Appearance23
        Appearance28 = New Infragistics.Win.Appearance
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn23.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn23.Header.Caption = StringResources.vwAssetTypeMobileMobileNewAssetTypeIDDescription
        UltraGridColumn23.Width = 180
        Appearance28.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn23.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn23.PromptChar = " "c
        UltraGridColumn23.Format = ""
        UltraGridColumn23.CellAppearance = Appearance28
        UltraGridBand2.Columns.Add(UltraGridColumn24)
        UltraGridColumn24.Header.VisiblePosition = 0
        UltraGridBand2.Columns.Add(UltraGridColumn25)
        UltraGridColumn25.Header.VisiblePosition = 1
        UltraGridBand2.Columns.Add(UltraGridColumn26)
        UltraGridColumn26.Header.VisiblePosition = 2
        UltraGridBand2.Columns.Add(UltraGridColumn21)
        UltraGridColumn21.Header.VisiblePosition = 3
        UltraGridBand2.Columns.Add(UltraGridColumn23)
        UltraGridColumn23.Header.VisiblePosition = 4
        userControlDataGridvwAssetTypeMobile.Visible = True
        userControlDataGridvwAssetTypeMobile.Location = New System.Drawing.Point(0, 0)
        userControlDataGridvwAssetTypeMobile.Name = "userControlDataGridvwAssetTypeMobile"
        userControlDataGridvwAssetTypeMobile.Tag = "eaMobileNewAssetType"
        userControlDataGridvwAssetTypeMobile.Size = New System.Drawing.Size(512, 324)
        userControlDataGridvwAssetTypeMobile.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        userControlDataGridvwAssetTypeMobile.Dock = System.Windows.Forms.DockStyle.Fill
        userControlDataGridvwAssetTypeMobile.FillAtStartup = False
        userControlDataGridvwAssetTypeMobile.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler userControlDataGridvwAssetTypeMobile.InitializeRow, AddressOf Me.vwAssetTypeMobileUserDataGrid_InitializeRow
        userControlDataGridvwAssetTypeMobile.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {userControlDataGridvwAssetTypeMobile})
        Me.Name = "vwAssetTypeMobileUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwAssetTypeMobileUserDataGrid_Load
        DirectCast(userControlDataGridvwAssetTypeMobile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
