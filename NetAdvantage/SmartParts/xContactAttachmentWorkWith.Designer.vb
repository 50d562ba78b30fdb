Option Strict Off
Option Explicit On

Namespace SmartParts
Partial Class xContactAttachmentWorkWith
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private WithEvents userControlDataGridxContactAttachment As xContactAttachmentUserDataGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(xContactAttachmentWorkWith))
        Me.userControlDataGridxContactAttachment = New xContactAttachmentUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGridxContactAttachment
        '
        Me.userControlDataGridxContactAttachment.Name = "userControlDataGridxContactAttachment"
        Me.userControlDataGridxContactAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridxContactAttachment.DockPadding.All = 5
        Me.userControlDataGridxContactAttachment.FillAtStartup = False
        Me.userControlDataGridxContactAttachment.TabIndex = 6
        Me.userControlDataGridxContactAttachment.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridxContactAttachment.DataGrid
        '
        'xContactAttachmentWorkWith
        '
        Me.Controls.Add(Me.userControlDataGridxContactAttachment)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "xContactAttachmentWorkWith"
        Me.Text = "Work With xContactAttachment"
        Me.ResumeLayout(False)

    End Sub
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

End Class
End Namespace
