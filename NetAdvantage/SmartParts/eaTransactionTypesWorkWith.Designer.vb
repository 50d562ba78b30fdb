Namespace SmartParts
Partial Class eaTransactionTypesWorkWith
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
  Private WithEvents userControlDataGrideaTransactionTypes As eaTransactionTypesUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaTransactionTypesWorkWith))
    Me.userControlDataGrideaTransactionTypes = New eaTransactionTypesUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaTransactionTypes
    '
    Me.userControlDataGrideaTransactionTypes.Name = "userControlDataGrideaTransactionTypes"
    Me.userControlDataGrideaTransactionTypes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaTransactionTypes.DockPadding.All = 5
    Me.userControlDataGrideaTransactionTypes.FillAtStartup = False
    Me.userControlDataGrideaTransactionTypes.TabIndex = 6
    Me.userControlDataGrideaTransactionTypes.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaTransactionTypes.DataGrid
    '
    'eaTransactionTypesWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaTransactionTypes)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaTransactionTypesWorkWith"
    Me.Text = "Work With eaTransactionTypes"
    AddHandler Me.Load, AddressOf eaTransactionTypesWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
