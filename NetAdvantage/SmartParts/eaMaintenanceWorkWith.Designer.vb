Namespace SmartParts
Partial Class eaMaintenanceWorkWith
    Inherits System.Windows.Forms.UserControl

    Private WithEvents userControlDataGrideaMaintenance As NetAdvantage.SmartParts.eaMaintenanceUserDataGrid
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private components As System.ComponentModel.IContainer = Nothing

    'Required by the Windows Form Designer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required method for Designer support - do not modify
    'the contents of this method with the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMaintenanceWorkWith))
        Me.userControlDataGrideaMaintenance = New NetAdvantage.SmartParts.eaMaintenanceUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaMaintenance
        '
        Me.userControlDataGrideaMaintenance.Name = "userControlDataGrideaMaintenance"
        Me.userControlDataGrideaMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMaintenance.DockPadding.All = 5
        Me.userControlDataGrideaMaintenance.FillAtStartup = False
        Me.userControlDataGrideaMaintenance.TabIndex = 6
        Me.userControlDataGrideaMaintenance.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMaintenance.DataGrid
        '
        'eaMaintenanceWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaMaintenance)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaMaintenanceWorkWith"
        Me.Text = "Work With eaMaintenance"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaMaintenanceWorkWith_Load)
        Me.ResumeLayout(False)

    End Sub


End Class


End Namespace
