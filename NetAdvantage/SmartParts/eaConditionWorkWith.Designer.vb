Namespace SmartParts
Partial Class eaConditionWorkWith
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
  Private WithEvents userControlDataGrideaCondition As eaConditionUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaConditionWorkWith))
    Me.userControlDataGrideaCondition = New eaConditionUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaCondition
    '
    Me.userControlDataGrideaCondition.Name = "userControlDataGrideaCondition"
    Me.userControlDataGrideaCondition.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaCondition.DockPadding.All = 5
    Me.userControlDataGrideaCondition.FillAtStartup = False
    Me.userControlDataGrideaCondition.TabIndex = 6
    Me.userControlDataGrideaCondition.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaCondition.DataGrid
    '
    'eaConditionWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaCondition)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaConditionWorkWith"
    Me.Text = "Work With eaCondition"
    AddHandler Me.Load, AddressOf eaConditionWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
