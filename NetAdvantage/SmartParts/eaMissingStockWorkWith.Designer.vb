Namespace SmartParts
Partial Class eaMissingStockWorkWith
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
  Private WithEvents userControlDataGrideaMissingStock As eaMissingStockUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMissingStockWorkWith))
    Me.userControlDataGrideaMissingStock = New eaMissingStockUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaMissingStock
    '
    Me.userControlDataGrideaMissingStock.Name = "userControlDataGrideaMissingStock"
    Me.userControlDataGrideaMissingStock.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMissingStock.DockPadding.All = 5
    Me.userControlDataGrideaMissingStock.FillAtStartup = False
    Me.userControlDataGrideaMissingStock.TabIndex = 6
    Me.userControlDataGrideaMissingStock.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMissingStock.DataGrid
    '
    'eaMissingStockWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaMissingStock)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaMissingStockWorkWith"
    Me.Text = "Work With eaMissingStock"
    AddHandler Me.Load, AddressOf eaMissingStockWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
