Namespace SmartParts
Partial Class eaDepreciationClassMethodWorkWith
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
  Private WithEvents userControlDataGrideaDepreciationClassMethod As eaDepreciationClassMethodUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDepreciationClassMethodWorkWith))
    Me.userControlDataGrideaDepreciationClassMethod = New eaDepreciationClassMethodUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaDepreciationClassMethod
    '
    Me.userControlDataGrideaDepreciationClassMethod.Name = "userControlDataGrideaDepreciationClassMethod"
    Me.userControlDataGrideaDepreciationClassMethod.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaDepreciationClassMethod.DockPadding.All = 5
    Me.userControlDataGrideaDepreciationClassMethod.FillAtStartup = False
    Me.userControlDataGrideaDepreciationClassMethod.TabIndex = 6
    Me.userControlDataGrideaDepreciationClassMethod.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaDepreciationClassMethod.DataGrid
    '
    'eaDepreciationClassMethodWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaDepreciationClassMethod)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaDepreciationClassMethodWorkWith"
    Me.Text = "Work With eaDepreciationClassMethod"
    AddHandler Me.Load, AddressOf eaDepreciationClassMethodWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
