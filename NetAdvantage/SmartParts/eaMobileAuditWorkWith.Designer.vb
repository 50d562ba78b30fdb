Namespace SmartParts
Partial Class eaMobileAuditWorkWith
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
  Private WithEvents userControlDataGrideaMobileAudit As eaMobileAuditUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileAuditWorkWith))
    Me.userControlDataGrideaMobileAudit = New eaMobileAuditUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaMobileAudit
    '
    Me.userControlDataGrideaMobileAudit.Name = "userControlDataGrideaMobileAudit"
    Me.userControlDataGrideaMobileAudit.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMobileAudit.DockPadding.All = 5
    Me.userControlDataGrideaMobileAudit.FillAtStartup = False
    Me.userControlDataGrideaMobileAudit.TabIndex = 6
    Me.userControlDataGrideaMobileAudit.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileAudit.DataGrid
    '
    'eaMobileAuditWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaMobileAudit)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaMobileAuditWorkWith"
    Me.Text = "Work With eaMobileAudit"
    AddHandler Me.Load, AddressOf eaMobileAuditWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
