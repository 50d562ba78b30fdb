Namespace SmartParts
Partial Class eaMaintenanceOccursWorkWith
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
  Private WithEvents userControlDataGrideaMaintenanceOccurs As eaMaintenanceOccursUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMaintenanceOccursWorkWith))
    Me.userControlDataGrideaMaintenanceOccurs = New eaMaintenanceOccursUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaMaintenanceOccurs
    '
    Me.userControlDataGrideaMaintenanceOccurs.Name = "userControlDataGrideaMaintenanceOccurs"
    Me.userControlDataGrideaMaintenanceOccurs.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMaintenanceOccurs.DockPadding.All = 5
    Me.userControlDataGrideaMaintenanceOccurs.FillAtStartup = False
    Me.userControlDataGrideaMaintenanceOccurs.TabIndex = 6
    Me.userControlDataGrideaMaintenanceOccurs.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMaintenanceOccurs.DataGrid
    '
    'eaMaintenanceOccursWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaMaintenanceOccurs)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaMaintenanceOccursWorkWith"
    Me.Text = "Work With eaMaintenanceOccurs"
    AddHandler Me.Load, AddressOf eaMaintenanceOccursWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
