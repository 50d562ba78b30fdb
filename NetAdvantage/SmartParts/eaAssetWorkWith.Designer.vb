Namespace SmartParts
Partial Class eaAssetWorkWith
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
  Private WithEvents userControlDataGrideaAsset As eaAssetUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetWorkWith))
    Me.userControlDataGrideaAsset = New eaAssetUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaAsset
    '
    Me.userControlDataGrideaAsset.Name = "userControlDataGrideaAsset"
    Me.userControlDataGrideaAsset.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaAsset.DockPadding.All = 5
    Me.userControlDataGrideaAsset.FillAtStartup = False
    Me.userControlDataGrideaAsset.TabIndex = 6
    Me.userControlDataGrideaAsset.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaAsset.DataGrid
    '
    'eaAssetWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaAsset)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaAssetWorkWith"
    Me.Text = "Work With eaAsset"
    AddHandler Me.Load, AddressOf eaAssetWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
