Namespace SmartParts
Partial Class eaReasonWorkWith
    Inherits System.Windows.Forms.UserControl

#Region "Component Designer generated code"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private WithEvents userControlDataGrideaReason As eaReasonUserDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'Can be modified using the Windows Form Designer.  
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaReasonWorkWith))
        Me.userControlDataGrideaReason = New eaReasonUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaReason
        '
        Me.userControlDataGrideaReason.Name = "userControlDataGrideaReason"
        Me.userControlDataGrideaReason.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaReason.DockPadding.All = 5
        Me.userControlDataGrideaReason.FillAtStartup = False
        Me.userControlDataGrideaReason.TabIndex = 6
        Me.userControlDataGrideaReason.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaReason.DataGrid
        '
        'eaReasonWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaReason)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaReasonWorkWith"
        Me.Text = "Work With eaReason"
        AddHandler Load, AddressOf eaReasonWorkWith_Load
        Me.ResumeLayout(False)

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
End Namespace
