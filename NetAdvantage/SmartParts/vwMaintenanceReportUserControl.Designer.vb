Namespace SmartParts

Partial Class vwMaintenanceReportUserControl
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

    Private components As System.ComponentModel.IContainer = Nothing

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Private layoutManagerformeaAsset As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents userControlDataGridvwMaintenanceReport As vwMaintenanceReportUserDataGrid


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMaintenanceReportUserControl))
        Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAsset.SuspendLayout()
        Me.layoutManagerformeaAsset.AutoSize = True
        Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAsset.AutoScroll = False
        Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAsset.ColumnCount = 2
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAsset.RowCount = 1
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.userControlDataGridvwMaintenanceReport = New NetAdvantage.SmartParts.vwMaintenanceReportUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'layoutManagerformeaAsset
        '
        Me.layoutManagerformeaAsset.Controls.Add(Me.userControlDataGridvwMaintenanceReport, 0, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.userControlDataGridvwMaintenanceReport, 2)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.userControlDataGridvwMaintenanceReport, 1)
        '
        'userControlDataGridvwMaintenanceReport
        '
        Me.userControlDataGridvwMaintenanceReport.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMaintenanceReport.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMaintenanceReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAsset)
        Me.userControlDataGridvwMaintenanceReport.Name = "userControlDataGridvwMaintenanceReport"
        Me.userControlDataGridvwMaintenanceReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMaintenanceReport.DockPadding.All = 5
        Me.userControlDataGridvwMaintenanceReport.FillAtStartup = False
        Me.userControlDataGridvwMaintenanceReport.TabIndex = 6
        Me.userControlDataGridvwMaintenanceReport.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMaintenanceReport.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMaintenanceReport.DataGrid
        '
        'vwMaintenanceReportUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwMaintenanceReportWorkWith"
        Me.Text = "Work With vwMaintenanceReport"
        AddHandler Me.Load, AddressOf Me.vwMaintenanceReportUserControl_Load

        Me.layoutManagerformeaAsset.ResumeLayout(False)
        Me.layoutManagerformeaAsset.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
