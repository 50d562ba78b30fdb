Namespace SmartParts
Partial Class eaMobileNewAssetWorkWith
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
  Private WithEvents userControlDataGrideaMobileNewAsset As eaMobileNewAssetUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileNewAssetWorkWith))
    Me.userControlDataGrideaMobileNewAsset = New eaMobileNewAssetUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaMobileNewAsset
    '
    Me.userControlDataGrideaMobileNewAsset.Name = "userControlDataGrideaMobileNewAsset"
    Me.userControlDataGrideaMobileNewAsset.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMobileNewAsset.DockPadding.All = 5
    Me.userControlDataGrideaMobileNewAsset.FillAtStartup = False
    Me.userControlDataGrideaMobileNewAsset.TabIndex = 6
    Me.userControlDataGrideaMobileNewAsset.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileNewAsset.DataGrid
    '
    'eaMobileNewAssetWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaMobileNewAsset)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaMobileNewAssetWorkWith"
    Me.Text = "Work With eaMobileNewAsset"
    AddHandler Me.Load, AddressOf eaMobileNewAssetWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
