Namespace SmartParts

Partial Class eaMobileMaintenanceWorkWith
    Inherits System.Windows.Forms.UserControl

    Private Shadows components As System.ComponentModel.IContainer = Nothing
    Private WithEvents userControlDataGrideaMobileMaintenance As eaMobileMaintenanceUserDataGrid
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileMaintenanceWorkWith))
        Me.userControlDataGrideaMobileMaintenance = New NetAdvantage.SmartParts.eaMobileMaintenanceUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaMobileMaintenance
        '
        Me.userControlDataGrideaMobileMaintenance.Name = "userControlDataGrideaMobileMaintenance"
        Me.userControlDataGrideaMobileMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileMaintenance.DockPadding.All = 5
        Me.userControlDataGrideaMobileMaintenance.FillAtStartup = False
        Me.userControlDataGrideaMobileMaintenance.TabIndex = 6
        Me.userControlDataGrideaMobileMaintenance.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaMobileMaintenance.DataGrid
        '
        'eaMobileMaintenanceWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaMobileMaintenance)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaMobileMaintenanceWorkWith"
        Me.Text = "Work With eaMobileMaintenance"
        AddHandler Me.Load, AddressOf eaMobileMaintenanceWorkWith_Load
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
