Option Strict Off
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.SmartParts
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports NetAdvantage.Controllers
Imports ZenlaRix
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport


Namespace SmartParts
Partial Class vwMobileMoveUserControl
#Region " Windows Form Designer generated code "

    Inherits System.Windows.Forms.UserControl

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMobileMoveUserControl))
        Me.layoutManagerformeaMobileMove = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileMove.SuspendLayout()
        Me.layoutManagerformeaMobileMove.AutoSize = True
        Me.layoutManagerformeaMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMobileMove.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileMove.AutoScroll = False
        Me.layoutManagerformeaMobileMove.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileMove.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMobileMove.ColumnCount = 2
        Me.layoutManagerformeaMobileMove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileMove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileMove.RowCount = 2
        Me.layoutManagerformeaMobileMove.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMove.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.userControlDataGridvwMobileMove = New NetAdvantage.SmartParts.vwMobileMoveUserDataGrid()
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
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.label1strAssetNo, 0, 0)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.label1strAssetNo, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.label1strAssetNo, 1)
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
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.textstrAssetNo, 1, 0)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.textstrAssetNo, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.textstrAssetNo, 1)
        Me.textstrAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwMobileMove
        '
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.userControlDataGridvwMobileMove, 0, 1)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.userControlDataGridvwMobileMove, 2)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.userControlDataGridvwMobileMove, 1)
        Me.userControlDataGridvwMobileMove.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMobileMove.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaMobileMove)
        Me.userControlDataGridvwMobileMove.Name = "userControlDataGridvwMobileMove"
        Me.userControlDataGridvwMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMobileMove.DockPadding.All = 5
        Me.userControlDataGridvwMobileMove.FillAtStartup = False
        Me.userControlDataGridvwMobileMove.TabIndex = 6
        Me.userControlDataGridvwMobileMove.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMobileMove.Size = New System.Drawing.Size(645, 350)

        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMobileMove.DataGrid
        '
        'vwMobileMoveUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaMobileMoveWorkWith"
        Me.Text = "Work With eaMobileMove"
        AddHandler Me.Load, New System.EventHandler(AddressOf vwMobileMoveUserControl_Load)
        Me.layoutManagerformeaMobileMove.ResumeLayout(False)
        Me.layoutManagerformeaMobileMove.PerformLayout()
        CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private layoutManagerformeaMobileMove As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor


    Protected WithEvents userControlDataGridvwMobileMove As vwMobileMoveUserDataGrid


End Class
End Namespace
