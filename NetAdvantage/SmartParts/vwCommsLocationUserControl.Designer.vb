Namespace SmartParts
    Partial Class vwCommsLocationUserControl
        Inherits System.Windows.Forms.UserControl

        Private components As System.ComponentModel.IContainer = Nothing
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        Private layoutManagerformeaLocation As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents userControlDataGridvwCommsLocation As vwCommsLocationUserDataGrid

        'UserControl overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCommsLocationUserControl))
            Me.layoutManagerformeaLocation = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaLocation.SuspendLayout()
            CType(Me.layoutManagerformeaLocation, System.Windows.Forms.Panel).AutoSize = True
            Me.layoutManagerformeaLocation.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaLocation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaLocation.AutoScroll = False
            Me.layoutManagerformeaLocation.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaLocation.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaLocation.ColumnCount = 2
            Me.layoutManagerformeaLocation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaLocation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaLocation.RowCount = 1
            Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.userControlDataGridvwCommsLocation = New NetAdvantage.SmartParts.vwCommsLocationUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'layoutManager
            '
            Me.layoutManagerformeaLocation.Controls.Add(Me.userControlDataGridvwCommsLocation, 0, 0)
            Me.layoutManagerformeaLocation.SetColumnSpan(Me.userControlDataGridvwCommsLocation, 2)
            Me.layoutManagerformeaLocation.SetRowSpan(Me.userControlDataGridvwCommsLocation, 1)
            Me.userControlDataGridvwCommsLocation.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwCommsLocation.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwCommsLocation.Dock = System.Windows.Forms.DockStyle.Fill
            '
            'formvwCommsLocationWorkWith
            '
            Me.Controls.Add(Me.layoutManagerformeaLocation)
            Me.userControlDataGridvwCommsLocation.Name = "userControlDataGridvwCommsLocation"
            Me.userControlDataGridvwCommsLocation.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwCommsLocation.DockPadding.All = 5
            Me.userControlDataGridvwCommsLocation.FillAtStartup = False
            Me.userControlDataGridvwCommsLocation.TabIndex = 6
            userControlDataGridvwCommsLocation.Location = New Point(0, 0)
            userControlDataGridvwCommsLocation.Size = New Size(645, 350)
            Me.ultraGridPrintDocument1.Grid = CType(Me.userControlDataGridvwCommsLocation.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "vwCommsLocationWorkWith"
            Me.Text = "Work With vwCommsLocation"
            AddHandler Me.Load, AddressOf Me.vwCommsLocationUserControl_Load
            Me.layoutManagerformeaLocation.ResumeLayout(False)
            Me.layoutManagerformeaLocation.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
