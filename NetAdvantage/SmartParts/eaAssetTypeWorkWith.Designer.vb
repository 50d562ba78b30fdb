Namespace SmartParts
Partial Class eaAssetTypeWorkWith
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
  Private WithEvents userControlDataGrideaAssetType As eaAssetTypeUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetTypeWorkWith))
    Me.userControlDataGrideaAssetType = New eaAssetTypeUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaAssetType
    '
    Me.userControlDataGrideaAssetType.Name = "userControlDataGrideaAssetType"
    Me.userControlDataGrideaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaAssetType.DockPadding.All = 5
    Me.userControlDataGrideaAssetType.FillAtStartup = False
    Me.userControlDataGrideaAssetType.TabIndex = 6
    Me.userControlDataGrideaAssetType.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaAssetType.DataGrid
    '
    'eaAssetTypeWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaAssetType)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaAssetTypeWorkWith"
    Me.Text = "Work With eaAssetType"
    AddHandler Me.Load, AddressOf eaAssetTypeWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
