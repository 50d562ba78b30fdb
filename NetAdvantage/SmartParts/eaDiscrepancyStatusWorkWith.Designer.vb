Namespace SmartParts
Partial Class eaDiscrepancyStatusWorkWith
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
  Private WithEvents userControlDataGrideaDiscrepancyStatus As eaDiscrepancyStatusUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDiscrepancyStatusWorkWith))
    Me.userControlDataGrideaDiscrepancyStatus = New eaDiscrepancyStatusUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaDiscrepancyStatus
    '
    Me.userControlDataGrideaDiscrepancyStatus.Name = "userControlDataGrideaDiscrepancyStatus"
    Me.userControlDataGrideaDiscrepancyStatus.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaDiscrepancyStatus.DockPadding.All = 5
    Me.userControlDataGrideaDiscrepancyStatus.FillAtStartup = False
    Me.userControlDataGrideaDiscrepancyStatus.TabIndex = 6
    Me.userControlDataGrideaDiscrepancyStatus.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaDiscrepancyStatus.DataGrid
    '
    'eaDiscrepancyStatusWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaDiscrepancyStatus)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaDiscrepancyStatusWorkWith"
    Me.Text = "Work With eaDiscrepancyStatus"
    AddHandler Me.Load, AddressOf eaDiscrepancyStatusWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
