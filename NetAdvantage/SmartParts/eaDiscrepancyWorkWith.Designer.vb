Namespace SmartParts
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class eaDiscrepancyWorkWith
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NetAdvantage.SmartParts.eaDiscrepancyWorkWith))
        Me.userControlDataGrideaDiscrepancy = New NetAdvantage.SmartParts.eaDiscrepancyUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaDiscrepancy
        '
        Me.userControlDataGrideaDiscrepancy.Name = "userControlDataGrideaDiscrepancy"
        Me.userControlDataGrideaDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaDiscrepancy.DockPadding.All = 5
        Me.userControlDataGrideaDiscrepancy.FillAtStartup = False
        Me.userControlDataGrideaDiscrepancy.TabIndex = 6
        Me.userControlDataGrideaDiscrepancy.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = CType(Me.userControlDataGrideaDiscrepancy.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
        Me.Controls.Add(Me.userControlDataGrideaDiscrepancy)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaDiscrepancyWorkWith"
        Me.Text = "Work With eaDiscrepancy"
        AddHandler Load, AddressOf Me.eaDiscrepancyWorkWith_Load
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents userControlDataGrideaDiscrepancy As NetAdvantage.SmartParts.eaDiscrepancyUserDataGrid
End Class
End Namespace
