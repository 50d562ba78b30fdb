Namespace SmartParts
    Partial Class vwReportCheckOutEmployeeUserControl
        Inherits System.Windows.Forms.UserControl

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        Private layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents userControlDataGridvwReportCheckOutEmployee As vwReportCheckOutEmployeeUserDataGrid

        'Form overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportCheckOutEmployeeUserControl))
            Me.layoutManagerformeaTransaction = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaTransaction.SuspendLayout()
            '
            'layoutManagerformeaTransaction
            '
            Me.layoutManagerformeaTransaction.AutoSize = True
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
            Me.userControlDataGridvwReportCheckOutEmployee = New vwReportCheckOutEmployeeUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'userControlDataGridvwReportCheckOutEmployee
            '
            Me.layoutManagerformeaTransaction.Controls.Add(Me.userControlDataGridvwReportCheckOutEmployee, 0, 0)
            Me.layoutManagerformeaTransaction.SetColumnSpan(Me.userControlDataGridvwReportCheckOutEmployee, 2)
            Me.layoutManagerformeaTransaction.SetRowSpan(Me.userControlDataGridvwReportCheckOutEmployee, 1)
            Me.userControlDataGridvwReportCheckOutEmployee.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwReportCheckOutEmployee.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwReportCheckOutEmployee.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(Me.layoutManagerformeaTransaction)
            Me.userControlDataGridvwReportCheckOutEmployee.Name = "userControlDataGridvwReportCheckOutEmployee"
            Me.userControlDataGridvwReportCheckOutEmployee.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwReportCheckOutEmployee.DockPadding.All = 5
            Me.userControlDataGridvwReportCheckOutEmployee.FillAtStartup = False
            Me.userControlDataGridvwReportCheckOutEmployee.TabIndex = 6
            Me.userControlDataGridvwReportCheckOutEmployee.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwReportCheckOutEmployee.Size = New System.Drawing.Size(645, 350)
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = CType(Me.userControlDataGridvwReportCheckOutEmployee.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
            '
            'vwReportCheckOutEmployeeWorkWith
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "vwReportCheckOutEmployeeWorkWith"
            Me.Text = "Work With vwReportCheckOutEmployee"
            AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwReportCheckOutEmployeeUserControl_Load)
            Me.layoutManagerformeaTransaction.ResumeLayout(False)
            Me.layoutManagerformeaTransaction.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
