Namespace SmartParts
Partial Class vwCommsAssetTypeUserControl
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
    Private components As System.ComponentModel.IContainer

    Protected WithEvents userControlDataGridvwCommsAssetType As vwCommsAssetTypeUserDataGrid

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Private layoutManagerformeaAssetType As System.Windows.Forms.TableLayoutPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCommsAssetTypeUserControl))
        Me.layoutManagerformeaAssetType = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAssetType.SuspendLayout()
        Me.layoutManagerformeaAssetType.AutoSize = True
        Me.layoutManagerformeaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAssetType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAssetType.AutoScroll = False
        Me.layoutManagerformeaAssetType.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAssetType.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAssetType.ColumnCount = 2
        Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAssetType.RowCount = 1
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)

        Me.userControlDataGridvwCommsAssetType = New NetAdvantage.SmartParts.vwCommsAssetTypeUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'layoutManagerformeaAssetType
        '
        Me.layoutManagerformeaAssetType.Controls.Add(Me.userControlDataGridvwCommsAssetType, 0, 0)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.userControlDataGridvwCommsAssetType, 2)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.userControlDataGridvwCommsAssetType, 1)
        Me.userControlDataGridvwCommsAssetType.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCommsAssetType.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCommsAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'vwCommsAssetTypeWorkWith
        '
        Me.Controls.Add(Me.layoutManagerformeaAssetType)
        '
        'userControlDataGridvwCommsAssetType
        '

        Me.userControlDataGridvwCommsAssetType.Name = "userControlDataGridvwCommsAssetType"
        Me.userControlDataGridvwCommsAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwCommsAssetType.DockPadding.All = 5
        Me.userControlDataGridvwCommsAssetType.FillAtStartup = False

        Me.userControlDataGridvwCommsAssetType.TabIndex = 6
        Me.userControlDataGridvwCommsAssetType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCommsAssetType.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCommsAssetType.DataGrid
        '
        'vwCommsAssetTypeWorkWith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwCommsAssetTypeWorkWith"
        Me.Text = "Work With vwCommsAssetType"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwCommsAssetTypeUserControl_Load)
        layoutManagerformeaAssetType.ResumeLayout(False)
        layoutManagerformeaAssetType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
