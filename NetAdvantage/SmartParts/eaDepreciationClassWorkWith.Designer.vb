Namespace SmartParts
Partial Class eaDepreciationClassWorkWith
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
  Private WithEvents userControlDataGrideaDepreciationClass As eaDepreciationClassUserDataGrid 

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDepreciationClassWorkWith))
    Me.userControlDataGrideaDepreciationClass = New eaDepreciationClassUserDataGrid
    Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
    Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
    Me.SuspendLayout()
    '
    'userControlDataGrideaDepreciationClass
    '
    Me.userControlDataGrideaDepreciationClass.Name = "userControlDataGrideaDepreciationClass"
    Me.userControlDataGrideaDepreciationClass.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaDepreciationClass.DockPadding.All = 5
    Me.userControlDataGrideaDepreciationClass.FillAtStartup = False
    Me.userControlDataGrideaDepreciationClass.TabIndex = 6
    Me.userControlDataGrideaDepreciationClass.Size = New System.Drawing.Size(728, 400)
    '
    'ultraGridPrintDocument1
    '
    Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaDepreciationClass.DataGrid
    '
    'eaDepreciationClassWorkWith
    '
    Me.Controls.Add(Me.userControlDataGrideaDepreciationClass)
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.DockPadding.All = 5
    Me.Name = "eaDepreciationClassWorkWith"
    Me.Text = "Work With eaDepreciationClass"
    AddHandler Me.Load, AddressOf eaDepreciationClassWorkWith_Load
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
End Namespace
