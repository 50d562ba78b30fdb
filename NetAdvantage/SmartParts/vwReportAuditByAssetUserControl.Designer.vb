Option Strict On
Option Explicit On 

Imports ZenlaRix

Namespace SmartParts
  Partial Public Class vwReportAuditByAssetUserControl
    Inherits UserControl

    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    'Required by the Windows Form Designer
    'Do not modify the following declaration with the code editor. Only use the Windows Form Designer. 
    Private layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportAuditByAsset As vwReportAuditByAssetUserDataGrid

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportAuditByAssetUserControl))
      Me.layoutManagerformeaTransaction = New System.Windows.Forms.TableLayoutPanel
      Me.layoutManagerformeaTransaction.SuspendLayout()
      Me.layoutManagerformeaTransaction.AutoSize = True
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
      Me.userControlDataGridvwReportAuditByAsset = New vwReportAuditByAssetUserDataGrid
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
      Me.label1strAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
      Me.label1strAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
      Me.label1strAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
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
      '
      'userControlDataGridvwReportAuditByAsset
      '
      Me.layoutManagerformeaTransaction.Controls.Add(Me.userControlDataGridvwReportAuditByAsset, 0, 1)
      Me.layoutManagerformeaTransaction.SetColumnSpan(Me.userControlDataGridvwReportAuditByAsset, 2)
      Me.layoutManagerformeaTransaction.SetRowSpan(Me.userControlDataGridvwReportAuditByAsset, 1)
      Me.userControlDataGridvwReportAuditByAsset.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
      Me.userControlDataGridvwReportAuditByAsset.MinimumSize = New System.Drawing.Size(100, 100)
      Me.userControlDataGridvwReportAuditByAsset.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Controls.Add(Me.layoutManagerformeaTransaction)
      Me.userControlDataGridvwReportAuditByAsset.Name = "userControlDataGridvwReportAuditByAsset"
      Me.userControlDataGridvwReportAuditByAsset.Dock = System.Windows.Forms.DockStyle.Fill
      Me.userControlDataGridvwReportAuditByAsset.DockPadding.All = 5
      Me.userControlDataGridvwReportAuditByAsset.FillAtStartup = False
      Me.userControlDataGridvwReportAuditByAsset.TabIndex = 6
      Me.userControlDataGridvwReportAuditByAsset.Location = New System.Drawing.Point(0, 0)
      Me.userControlDataGridvwReportAuditByAsset.Size = New System.Drawing.Size(645, 350)
      Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportAuditByAsset.DataGrid
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.DockPadding.All = 5
      Me.Name = "vwReportAuditByAssetWorkWith"
      Me.Text = "Work With vwReportAuditByAsset"
      AddHandler Me.Load, AddressOf Me.vwReportAuditByAssetUserControl_Load
      Me.layoutManagerformeaTransaction.ResumeLayout(False)
      Me.layoutManagerformeaTransaction.PerformLayout()
      CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

    End Sub

  End Class
End Namespace
