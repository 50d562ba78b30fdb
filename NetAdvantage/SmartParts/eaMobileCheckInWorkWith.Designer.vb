Namespace SmartParts
Partial Class eaMobileCheckInWorkWith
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
  Private WithEvents userControlDataGrideaMobileCheckIn As eaMobileCheckInUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileCheckInWorkWith))
    Me.userControlDataGrideaMobileCheckIn = New eaMobileCheckInUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaMobileCheckIn
    '
    Me.userControlDataGrideaMobileCheckIn.Name = "userControlDataGrideaMobileCheckIn"
    Me.userControlDataGrideaMobileCheckIn.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMobileCheckIn.DockPadding.All = 5
    Me.userControlDataGrideaMobileCheckIn.FillAtStartup = False
    Me.userControlDataGrideaMobileCheckIn.TabIndex = 6
    Me.userControlDataGrideaMobileCheckIn.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileCheckIn.DataGrid
    '
    'eaMobileCheckInWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaMobileCheckIn)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaMobileCheckInWorkWith"
    Me.Text = "Work With eaMobileCheckIn"
    AddHandler Me.Load, AddressOf eaMobileCheckInWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
