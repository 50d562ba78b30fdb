Imports Microsoft.VisualBasic
Imports System
Imports System.Resources

Namespace SmartParts
partial class eaDepreciationWorkWith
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents userControlDataGrideaDepreciation As NetAdvantage.SmartParts.eaDepreciationUserDataGrid
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDepreciationWorkWith))
        Me.userControlDataGrideaDepreciation = New NetAdvantage.SmartParts.eaDepreciationUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGrideaDepreciation
        '
        Me.userControlDataGrideaDepreciation.Name = "userControlDataGrideaDepreciation"
        Me.userControlDataGrideaDepreciation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaDepreciation.DockPadding.All = 5
        Me.userControlDataGrideaDepreciation.FillAtStartup = False
        Me.userControlDataGrideaDepreciation.TabIndex = 6
        Me.userControlDataGrideaDepreciation.Size = New System.Drawing.Size(728, 400)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGrideaDepreciation.DataGrid
        '
        'eaDepreciationWorkWith
        '
        Me.Controls.Add(Me.userControlDataGrideaDepreciation)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaDepreciationWorkWith"
        Me.Text = "Work With eaDepreciation"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
