Imports Infragistics.Win
Imports Infragistics.Win.Printing

Namespace SmartParts
Partial Class vwReportMaintenaceByAssetUserControl
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer = Nothing

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As UltraPrintPreviewDialog

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Component Designer generated code "

    Private layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportMaintenaceByAsset As vwReportMaintenaceByAssetUserDataGrid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportMaintenaceByAssetUserControl))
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
        Me.layoutManagerformeaTransaction.RowCount = 2
        Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwReportMaintenaceByAsset = New vwReportMaintenaceByAssetUserDataGrid


        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)

        CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strAssetNo
        '
        Me.label1strAssetNo.Name = "label1strAssetNo"
        Me.label1strAssetNo.TabIndex = 1
        Me.label1strAssetNo.Tag = "labelstrAssetNo"
        Me.label1strAssetNo.AutoSize = True
        Me.label1strAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1strAssetNo.Text = "str Asset No :"
        Me.label1strAssetNo.Appearance.TextVAlign = VAlign.Middle
        Me.label1strAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strAssetNo.Appearance.ForeColor = Drawing.Color.Black
        Me.layoutManagerformeaTransaction.Controls.Add(Me.label1strAssetNo, 0, 0)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1strAssetNo, 1)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1strAssetNo, 1)
        Me.label1strAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrAssetNo
        '
        Me.textstrAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textstrAssetNo.Name = "textstrAssetNo"
        Me.textstrAssetNo.Tag = "strAssetNo"
        Me.textstrAssetNo.TabIndex = 0
        Me.textstrAssetNo.Size = New System.Drawing.Size(366, 22)
        Me.textstrAssetNo.MaxLength = 50
        Me.layoutManagerformeaTransaction.Controls.Add(Me.textstrAssetNo, 1, 0)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textstrAssetNo, 1)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.textstrAssetNo, 1)
        Me.textstrAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAssetNo.MinimumSize = New System.Drawing.Size(366, 22)

        'userControlDataGridvwReportMaintenaceByAsset
        '
        Me.layoutManagerformeaTransaction.Controls.Add(Me.userControlDataGridvwReportMaintenaceByAsset, 0, 1)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.userControlDataGridvwReportMaintenaceByAsset, 2)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.userControlDataGridvwReportMaintenaceByAsset, 1)
        Me.userControlDataGridvwReportMaintenaceByAsset.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReportMaintenaceByAsset.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwReportMaintenaceByAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaTransaction)

        Me.userControlDataGridvwReportMaintenaceByAsset.Name = "userControlDataGridvwReportMaintenaceByAsset"
        Me.userControlDataGridvwReportMaintenaceByAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportMaintenaceByAsset.DockPadding.All = 5
        Me.userControlDataGridvwReportMaintenaceByAsset.FillAtStartup = False
        Me.userControlDataGridvwReportMaintenaceByAsset.TabIndex = 6
        Me.userControlDataGridvwReportMaintenaceByAsset.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportMaintenaceByAsset.Size = New System.Drawing.Size(645, 350)

        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid

        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwReportMaintenaceByAssetWorkWith"
        Me.Text = "Work With vwReportMaintenaceByAsset"
        AddHandler Load, AddressOf vwReportMaintenaceByAssetUserControl_Load
        Me.layoutManagerformeaTransaction.ResumeLayout(False)
        Me.layoutManagerformeaTransaction.PerformLayout()
        CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

#End Region

End Class
End Namespace
