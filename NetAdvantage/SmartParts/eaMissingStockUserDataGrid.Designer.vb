Namespace SmartParts
Partial Class eaMissingStockUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

  Private components As System.ComponentModel.IContainer = Nothing
    
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private userControlDataGrideaMissingStock As NetAdvantage.Controls.eaMissingStockDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaMissingStock = New NetAdvantage.Controls.eaMissingStockDataGrid()
    CType(Me.userControlDataGrideaMissingStock, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMissingStock", -1)
    Dim RDTColumn_MissingStockID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MissingStockID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_AssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_MissingStockLocationID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MissingStockLocationID")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_AssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_MissingStockID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_MissingStockID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MissingStockID.CellAppearance = Appearance1
    RDTColumn_MissingStockID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MissingStockID.Header.Caption = StringResources.eaMissingStockMissingStockIDDescription
    RDTColumn_MissingStockID.Width = 99
    RDTColumn_MissingStockID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_MissingStockID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_MissingStockID.Format = ""
    RDTColumn_MissingStockID.Hidden = true
    '
    'Column_AssetNo
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_AssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_AssetNo.CellAppearance = Appearance2
    RDTColumn_AssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_AssetNo.Header.Caption = StringResources.eaMissingStockAssetNoDescription
    RDTColumn_AssetNo.Width = 296
    RDTColumn_AssetNo.Format = ""
    '
    'Column_MissingStockLocationID
    '
    Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_MissingStockLocationID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MissingStockLocationID.CellAppearance = Appearance3
    RDTColumn_MissingStockLocationID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MissingStockLocationID.Header.Caption = StringResources.eaMissingStockMissingStockLocationIDDescription
    RDTColumn_MissingStockLocationID.Width = 51
    RDTColumn_MissingStockLocationID.MaskInput = "{LOC}-nnnnn"
    RDTColumn_MissingStockLocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_MissingStockLocationID.Format = ""
    '
    'Column_AssetID
    '
    Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_AssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_AssetID.CellAppearance = Appearance4
    RDTColumn_AssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_AssetID.Header.Caption = StringResources.eaMissingStockAssetIDDescription
    RDTColumn_AssetID.Width = 99
    RDTColumn_AssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_AssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_AssetID.Format = ""
    RDTBand1.Columns.Add(RDTColumn_AssetNo)
    RDTColumn_AssetNo.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_MissingStockLocationID)
    RDTColumn_MissingStockLocationID.Header.VisiblePosition = 1
    RDTBand1.Columns.Add(RDTColumn_AssetID)
    RDTColumn_AssetID.Header.VisiblePosition = 2
    RDTBand1.Columns.Add(RDTColumn_MissingStockID)
    RDTColumn_MissingStockID.Header.VisiblePosition = 3
    Me.userControlDataGrideaMissingStock.Visible = true
    Me.userControlDataGrideaMissingStock.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaMissingStock.Name = "userControlDataGrideaMissingStock"
    Me.userControlDataGrideaMissingStock.Tag = "eaMissingStock"
    Me.userControlDataGrideaMissingStock.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaMissingStock.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaMissingStock.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMissingStock.FillAtStartup = false
    Me.userControlDataGrideaMissingStock.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaMissingStock
    '
    AddHandler Me.userControlDataGrideaMissingStock.InitializeRow, AddressOf Me.eaMissingStockUserDataGrid_InitializeRow
    Me.userControlDataGrideaMissingStock.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaMissingStockUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMissingStock})
    Me.Name = "eaMissingStockUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaMissingStockUserDataGrid_Load
    CType(Me.userControlDataGrideaMissingStock, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
