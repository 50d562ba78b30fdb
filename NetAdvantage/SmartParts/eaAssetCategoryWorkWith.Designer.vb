Namespace SmartParts
Partial Class eaAssetCategoryWorkWith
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

  Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
  Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
  Private WithEvents userControlDataGrideaAssetCategory As eaAssetCategoryUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetCategoryWorkWith))
    Me.userControlDataGrideaAssetCategory = New eaAssetCategoryUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaAssetCategory
    '
    Me.userControlDataGrideaAssetCategory.Name = "userControlDataGrideaAssetCategory"
    Me.userControlDataGrideaAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaAssetCategory.DockPadding.All = 5
    Me.userControlDataGrideaAssetCategory.FillAtStartup = False
    Me.userControlDataGrideaAssetCategory.TabIndex = 6
    Me.userControlDataGrideaAssetCategory.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaAssetCategory.DataGrid
    '
    'eaAssetCategoryWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaAssetCategory)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaAssetCategoryWorkWith"
    Me.Text = "Work With eaAssetCategory"
    AddHandler Me.Load, AddressOf eaAssetCategoryWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
