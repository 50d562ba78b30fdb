Namespace SmartParts
Partial Class eaLocationWorkWith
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
  Private WithEvents userControlDataGrideaLocation As eaLocationUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaLocationWorkWith))
    Me.userControlDataGrideaLocation = New eaLocationUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaLocation
    '
    Me.userControlDataGrideaLocation.Name = "userControlDataGrideaLocation"
    Me.userControlDataGrideaLocation.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaLocation.DockPadding.All = 5
    Me.userControlDataGrideaLocation.FillAtStartup = False
    Me.userControlDataGrideaLocation.TabIndex = 6
    Me.userControlDataGrideaLocation.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaLocation.DataGrid
    '
    'eaLocationWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaLocation)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaLocationWorkWith"
    Me.Text = "Work With eaLocation"
    AddHandler Me.Load, AddressOf eaLocationWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
