Namespace SmartParts
Partial Class eaAssetCategoryUserDataGrid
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

    Private userControlDataGrideaAssetCategory As NetAdvantage.Controls.eaAssetCategoryDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaAssetCategory = New NetAdvantage.Controls.eaAssetCategoryDataGrid()
    CType(Me.userControlDataGrideaAssetCategory, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetCategory", -1)
    Dim RDTColumn_AssetCategoryID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_AssetCategoryDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_AssetCategoryIsActive As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryIsActive")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_AssetCategoryID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_AssetCategoryID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_AssetCategoryID.CellAppearance = Appearance1
    RDTColumn_AssetCategoryID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_AssetCategoryID.Header.Caption = StringResources.eaAssetCategoryAssetCategoryIDDescription
    RDTColumn_AssetCategoryID.Width = 99
    RDTColumn_AssetCategoryID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_AssetCategoryID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_AssetCategoryID.Format = ""
    RDTColumn_AssetCategoryID.Hidden = true
    '
    'Column_AssetCategoryDescription
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_AssetCategoryDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_AssetCategoryDescription.CellAppearance = Appearance2
    RDTColumn_AssetCategoryDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_AssetCategoryDescription.Header.Caption = StringResources.eaAssetCategoryAssetCategoryDescriptionDescription
    RDTColumn_AssetCategoryDescription.Width = 296
    RDTColumn_AssetCategoryDescription.Format = ""
    '
    'Column_AssetCategoryIsActive
    '
    Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_AssetCategoryIsActive.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_AssetCategoryIsActive.CellAppearance = Appearance3
    RDTColumn_AssetCategoryIsActive.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_AssetCategoryIsActive.Header.Caption = StringResources.eaAssetCategoryAssetCategoryIsActiveDescription
    RDTColumn_AssetCategoryIsActive.Width = 142
    RDTColumn_AssetCategoryIsActive.Format = ""
    RDTBand1.Columns.Add(RDTColumn_AssetCategoryDescription)
    RDTColumn_AssetCategoryDescription.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_AssetCategoryIsActive)
    RDTColumn_AssetCategoryIsActive.Header.VisiblePosition = 1
    RDTBand1.Columns.Add(RDTColumn_AssetCategoryID)
    RDTColumn_AssetCategoryID.Header.VisiblePosition = 2
    Me.userControlDataGrideaAssetCategory.Visible = true
    Me.userControlDataGrideaAssetCategory.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaAssetCategory.Name = "userControlDataGrideaAssetCategory"
    Me.userControlDataGrideaAssetCategory.Tag = "eaAssetCategory"
    Me.userControlDataGrideaAssetCategory.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaAssetCategory.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaAssetCategory.FillAtStartup = false
    Me.userControlDataGrideaAssetCategory.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaAssetCategory
    '
    AddHandler Me.userControlDataGrideaAssetCategory.InitializeRow, AddressOf Me.eaAssetCategoryUserDataGrid_InitializeRow
    Me.userControlDataGrideaAssetCategory.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaAssetCategoryUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaAssetCategory})
    Me.Name = "eaAssetCategoryUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaAssetCategoryUserDataGrid_Load
    CType(Me.userControlDataGrideaAssetCategory, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
