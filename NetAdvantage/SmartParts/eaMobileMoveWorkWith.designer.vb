Namespace SmartParts
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eaMobileMoveWorkWith
    Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileMoveWorkWith))
        Me.userControlDataGrideaMobileMove = New eaMobileMoveUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaMobileMove
        '
        Me.userControlDataGrideaMobileMove.Name = "userControlDataGrideaMobileMove"
        Me.userControlDataGrideaMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileMove.DockPadding.All = 5
        Me.userControlDataGrideaMobileMove.FillAtStartup = False
        Me.userControlDataGrideaMobileMove.TabIndex = 6
        Me.userControlDataGrideaMobileMove.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileMove.DataGrid
        '
        'eaMobileMoveWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaMobileMove)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaMobileMoveWorkWith"
        Me.Text = "Work With eaMobileMove"
        AddHandler Me.Load, AddressOf Me.eaMobileMoveWorkWith_Load
        Me.ResumeLayout(False)

    End Sub

	Private WithEvents userControlDataGrideaMobileMove As eaMobileMoveUserDataGrid
	Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

 End Class
End Namespace
