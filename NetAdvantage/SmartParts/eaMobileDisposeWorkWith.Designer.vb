Namespace SmartParts
Partial Class eaMobileDisposeWorkWith
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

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
    Private components As System.ComponentModel.IContainer = Nothing
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private WithEvents userControlDataGrideaMobileDispose As eaMobileDisposeUserDataGrid


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileDisposeWorkWith))
        Me.userControlDataGrideaMobileDispose = New eaMobileDisposeUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaMobileDispose
        '
        Me.userControlDataGrideaMobileDispose.Name = "userControlDataGrideaMobileDispose"
        Me.userControlDataGrideaMobileDispose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileDispose.DockPadding.All = 5
        Me.userControlDataGrideaMobileDispose.FillAtStartup = False
        Me.userControlDataGrideaMobileDispose.TabIndex = 6
        Me.userControlDataGrideaMobileDispose.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileDispose.DataGrid
        '
        'eaMobileDisposeWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaMobileDispose)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaMobileDisposeWorkWith"
        Me.Text = "Work With eaMobileDispose"
        AddHandler Me.Load, AddressOf Me.eaMobileDisposeWorkWith_Load
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
