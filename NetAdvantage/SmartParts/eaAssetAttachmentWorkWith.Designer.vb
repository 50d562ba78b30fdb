Namespace SmartParts
Partial Class eaAssetAttachmentWorkWith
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
    Private components As System.ComponentModel.IContainer

    Private WithEvents userControlDataGrideaAssetAttachment As eaAssetAttachmentUserDataGrid
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetAttachmentWorkWith))
        Me.userControlDataGrideaAssetAttachment = New eaAssetAttachmentUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaAssetAttachment
        '
        Me.userControlDataGrideaAssetAttachment.Name = "userControlDataGrideaAssetAttachment"
        Me.userControlDataGrideaAssetAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaAssetAttachment.DockPadding.All = 5
        Me.userControlDataGrideaAssetAttachment.FillAtStartup = False
        Me.userControlDataGrideaAssetAttachment.TabIndex = 6
        Me.userControlDataGrideaAssetAttachment.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaAssetAttachment.DataGrid
        '
        'eaAssetAttachmentWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaAssetAttachment)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaAssetAttachmentWorkWith"
        Me.Text = "Work With eaAssetAttachment"
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
