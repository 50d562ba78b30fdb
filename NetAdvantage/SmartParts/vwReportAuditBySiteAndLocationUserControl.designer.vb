Option Strict Off
Option Explicit On

Imports System.Resources
Imports System
Imports System.Windows.Forms
Imports System.ComponentModel

Namespace SmartParts
    Partial Class vwReportAuditBySiteAndLocationUserControl
        Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New Global.System.ComponentModel.Container
            Dim resources As ResourceManager = New ResourceManager(GetType(vwReportAuditBySiteAndLocationUserControl))
            Me.layoutManagerformeaTransaction = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaTransaction.SuspendLayout()
            Me.layoutManagerformeaTransaction.AutoSize = True
            Me.layoutManagerformeaTransaction.Dock = DockStyle.Fill
            Me.layoutManagerformeaTransaction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaTransaction.AutoScroll = False
            Me.layoutManagerformeaTransaction.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaTransaction.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaTransaction.ColumnCount = 2
            Me.layoutManagerformeaTransaction.ColumnStyles.Add(New ColumnStyle)
            Me.layoutManagerformeaTransaction.ColumnStyles.Add(New ColumnStyle)
            Me.layoutManagerformeaTransaction.RowCount = 3
            Me.layoutManagerformeaTransaction.RowStyles.Add(New RowStyle)
            Me.layoutManagerformeaTransaction.RowStyles.Add(New RowStyle)
            Me.layoutManagerformeaTransaction.RowStyles.Add(New RowStyle)
            Me.label1strLocationName = New Infragistics.Win.Misc.UltraLabel
            Me.textstrLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.label1strSiteName = New Infragistics.Win.Misc.UltraLabel
            Me.textstrSiteName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.userControlDataGridvwReportAuditBySiteAndLocation = New NetAdvantage.SmartParts.vwReportAuditBySiteAndLocationUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'label1strLocationName
            '
            Me.label1strLocationName.Name = "label1strLocationName"
            Me.label1strLocationName.TabIndex = 1
            Me.label1strLocationName.Tag = "labelstrLocationName"
            Me.label1strLocationName.AutoSize = True
            Me.label1strLocationName.StyleSetName = "FieldUltraLabel"
            Me.label1strLocationName.Text = "str Location Name  :"
            Me.label1strLocationName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strLocationName.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            Me.label1strLocationName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaTransaction.Controls.Add(Me.label1strLocationName, 0, 0)
            Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1strLocationName, 1)
            Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1strLocationName, 1)
            Me.label1strLocationName.Margin = New Padding(3, 1, 5, 2)
            Me.label1strLocationName.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textstrLocationName
            '
            Me.textstrLocationName.Location = New System.Drawing.Point(0, 0)
            Me.textstrLocationName.Name = "textstrLocationName"
            Me.textstrLocationName.Tag = "strLocationName"
            Me.textstrLocationName.TabIndex = 0
            Me.textstrLocationName.Size = New System.Drawing.Size(366, 22)
            Me.textstrLocationName.MaxLength = 50
            Me.layoutManagerformeaTransaction.Controls.Add(Me.textstrLocationName, 1, 0)
            Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textstrLocationName, 1)
            Me.layoutManagerformeaTransaction.SetRowSpan(Me.textstrLocationName, 1)
            Me.textstrLocationName.Margin = New Padding(0, 1, 3, 2)
            Me.textstrLocationName.MinimumSize = New System.Drawing.Size(366, 22)
            '
            'label1strSiteName
            '
            Me.label1strSiteName.Name = "label1strSiteName"
            Me.label1strSiteName.TabIndex = 1
            Me.label1strSiteName.Tag = "labelstrSiteName"
            Me.label1strSiteName.AutoSize = True
            Me.label1strSiteName.StyleSetName = "FieldUltraLabel"
            Me.label1strSiteName.Text = "str Site Name  :"
            Me.label1strSiteName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strSiteName.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            Me.label1strSiteName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaTransaction.Controls.Add(Me.label1strSiteName, 0, 1)
            Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1strSiteName, 1)
            Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1strSiteName, 1)
            Me.label1strSiteName.Margin = New Padding(3, 1, 5, 2)
            Me.label1strSiteName.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textstrSiteName
            '
            Me.textstrSiteName.Location = New System.Drawing.Point(0, 0)
            Me.textstrSiteName.Name = "textstrSiteName"
            Me.textstrSiteName.Tag = "strSiteName"
            Me.textstrSiteName.TabIndex = 1
            Me.textstrSiteName.Size = New System.Drawing.Size(366, 22)
            Me.textstrSiteName.MaxLength = 50
            Me.layoutManagerformeaTransaction.Controls.Add(Me.textstrSiteName, 1, 1)
            Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textstrSiteName, 1)
            Me.layoutManagerformeaTransaction.SetRowSpan(Me.textstrSiteName, 1)
            Me.textstrSiteName.Margin = New Padding(0, 1, 3, 2)
            Me.textstrSiteName.MinimumSize = New System.Drawing.Size(366, 22)
            '
            'userControlDataGridvwReportAuditBySiteAndLocation
            '
            Me.layoutManagerformeaTransaction.Controls.Add(Me.userControlDataGridvwReportAuditBySiteAndLocation, 0, 2)
            Me.layoutManagerformeaTransaction.SetColumnSpan(Me.userControlDataGridvwReportAuditBySiteAndLocation, 2)
            Me.layoutManagerformeaTransaction.SetRowSpan(Me.userControlDataGridvwReportAuditBySiteAndLocation, 1)
            Me.userControlDataGridvwReportAuditBySiteAndLocation.Margin = New Padding(5, 10, 5, 10)
            Me.userControlDataGridvwReportAuditBySiteAndLocation.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwReportAuditBySiteAndLocation.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(Me.layoutManagerformeaTransaction)
            Me.userControlDataGridvwReportAuditBySiteAndLocation.Name = "userControlDataGridvwReportAuditBySiteAndLocation"
            Me.userControlDataGridvwReportAuditBySiteAndLocation.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwReportAuditBySiteAndLocation.DockPadding.All = 5
            Me.userControlDataGridvwReportAuditBySiteAndLocation.FillAtStartup = False
            Me.userControlDataGridvwReportAuditBySiteAndLocation.TabIndex = 6
            Me.userControlDataGridvwReportAuditBySiteAndLocation.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwReportAuditBySiteAndLocation.Size = New System.Drawing.Size(645, 350)
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid
            '
            'vwReportAuditBySiteAndLocationUserControl
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "vwReportAuditBySiteAndLocationWorkWith"
            Me.Text = "Work With vwReportAuditBySiteAndLocation"
            AddHandler Me.Load, AddressOf Me.vwReportAuditBySiteAndLocationUserControl_Load
            Me.layoutManagerformeaTransaction.ResumeLayout(False)
            Me.layoutManagerformeaTransaction.PerformLayout()
            CType(Me.textstrLocationName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub
        Private layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1strLocationName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrLocationName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1strSiteName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrSiteName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents userControlDataGridvwReportAuditBySiteAndLocation As vwReportAuditBySiteAndLocationUserDataGrid
#End Region

    End Class
End Namespace
