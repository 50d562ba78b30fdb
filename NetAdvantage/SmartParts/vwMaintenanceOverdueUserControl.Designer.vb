Option Strict Off
Option Explicit On
Namespace SmartParts
Partial Public Class vwMaintenanceOverdueUserControl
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Protected WithEvents userControlDataGridvwMaintenanceOverdue As vwMaintenanceOverdueUserDataGrid
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private layoutManagerformeaAsset As System.Windows.Forms.TableLayoutPanel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMaintenanceOverdueUserControl))
        Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAsset.SuspendLayout()
        Me.layoutManagerformeaAsset.AutoSize = True
        Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAsset.AutoScroll = False
        Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAsset.ColumnCount = 2
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAsset.RowCount = 1
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.userControlDataGridvwMaintenanceOverdue = New vwMaintenanceOverdueUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'layoutManagerformeaAsset
        '
        Me.layoutManagerformeaAsset.Controls.Add(Me.userControlDataGridvwMaintenanceOverdue, 0, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.userControlDataGridvwMaintenanceOverdue, 2)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.userControlDataGridvwMaintenanceOverdue, 1)
        '
        'userControlDataGridvwMaintenanceOverdue
        '
        Me.userControlDataGridvwMaintenanceOverdue.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMaintenanceOverdue.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMaintenanceOverdue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAsset)
        Me.userControlDataGridvwMaintenanceOverdue.Name = "userControlDataGridvwMaintenanceOverdue"
        Me.userControlDataGridvwMaintenanceOverdue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMaintenanceOverdue.DockPadding.All = 5
        Me.userControlDataGridvwMaintenanceOverdue.FillAtStartup = False
        Me.userControlDataGridvwMaintenanceOverdue.TabIndex = 6
        Me.userControlDataGridvwMaintenanceOverdue.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMaintenanceOverdue.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMaintenanceOverdue.DataGrid
        '
        'eaAssetWorkWith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaAssetWorkWith"
        Me.Text = "Work With eaAsset"
        AddHandler Load, AddressOf vwMaintenanceOverdueUserControl_Load
        Me.layoutManagerformeaAsset.ResumeLayout(False)
        Me.layoutManagerformeaAsset.PerformLayout()
        Me.ResumeLayout(False)
    End Sub


End Class
End Namespace
