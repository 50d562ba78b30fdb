Namespace SmartParts
Partial Class vwAuditReportUserControl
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
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents userControlDataGridvwAuditReport As vwAuditReportUserDataGrid


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAuditReportUserControl))
        Me.layoutManagerformeaTransaction = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaTransaction.SuspendLayout()
        CType(Me.layoutManagerformeaTransaction, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaTransaction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaTransaction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaTransaction.AutoScroll = False
        Me.layoutManagerformeaTransaction.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaTransaction.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaTransaction.ColumnCount = 2
        Me.layoutManagerformeaTransaction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaTransaction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaTransaction.RowCount = 1
        Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.userControlDataGridvwAuditReport = New NetAdvantage.SmartParts.vwAuditReportUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'layoutManagerformeaTransaction
        '
        Me.layoutManagerformeaTransaction.Controls.Add(Me.userControlDataGridvwAuditReport, 0, 0)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.userControlDataGridvwAuditReport, 2)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.userControlDataGridvwAuditReport, 1)
        Me.userControlDataGridvwAuditReport.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwAuditReport.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwAuditReport.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'vwAuditReportUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaTransaction)
        '
        'userControlDataGridvwAuditReport
        '
        Me.userControlDataGridvwAuditReport.Name = "userControlDataGridvwAuditReport"
        Me.userControlDataGridvwAuditReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwAuditReport.DockPadding.All = 5
        Me.userControlDataGridvwAuditReport.FillAtStartup = False
        Me.userControlDataGridvwAuditReport.TabIndex = 6
        Me.userControlDataGridvwAuditReport.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAuditReport.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAuditReport.DataGrid
        '
        'vwAuditReportUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwAuditReportWorkWith"
        Me.Text = "Work With vwAuditReport"
        AddHandler Me.Load, AddressOf Me.vwAuditReportUserControl_Load
        Me.layoutManagerformeaTransaction.ResumeLayout(False)
        Me.layoutManagerformeaTransaction.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
