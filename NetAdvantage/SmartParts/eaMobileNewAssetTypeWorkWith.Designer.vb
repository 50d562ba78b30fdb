Namespace SmartParts
Partial Class eaMobileNewAssetTypeWorkWith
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
  Private WithEvents userControlDataGrideaMobileNewAssetType As eaMobileNewAssetTypeUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileNewAssetTypeWorkWith))
    Me.userControlDataGrideaMobileNewAssetType = New eaMobileNewAssetTypeUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaMobileNewAssetType
    '
    Me.userControlDataGrideaMobileNewAssetType.Name = "userControlDataGrideaMobileNewAssetType"
    Me.userControlDataGrideaMobileNewAssetType.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMobileNewAssetType.DockPadding.All = 5
    Me.userControlDataGrideaMobileNewAssetType.FillAtStartup = False
    Me.userControlDataGrideaMobileNewAssetType.TabIndex = 6
    Me.userControlDataGrideaMobileNewAssetType.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileNewAssetType.DataGrid
    '
    'eaMobileNewAssetTypeWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaMobileNewAssetType)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaMobileNewAssetTypeWorkWith"
    Me.Text = "Work With eaMobileNewAssetType"
    AddHandler Me.Load, AddressOf eaMobileNewAssetTypeWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
