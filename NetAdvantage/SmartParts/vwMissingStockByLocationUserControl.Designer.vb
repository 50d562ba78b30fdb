Option Strict On
Imports DeKlarit.Win.Helper
Imports NetAdvantage.WorkItems
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports System.Drawing.Printing

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Namespace SmartParts
Partial Class vwMissingStockByLocationUserControl
    Inherits System.Windows.Forms.UserControl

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMissingStockByLocationUserControl))
        Me.layoutManagerformeaMissingStock = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMissingStock.SuspendLayout()
        Me.layoutManagerformeaMissingStock.AutoSize = True
        Me.layoutManagerformeaMissingStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMissingStock.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMissingStock.AutoScroll = False
        Me.layoutManagerformeaMissingStock.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMissingStock.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMissingStock.ColumnCount = 2
        Me.layoutManagerformeaMissingStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMissingStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMissingStock.RowCount = 2
        Me.layoutManagerformeaMissingStock.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMissingStock.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1intLocationID = New Infragistics.Win.Misc.UltraLabel
        Me.textintLocationID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwMissingStockByLocation = New vwMissingStockByLocationUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintLocationID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intLocationID
        '
        Me.label1intLocationID.Name = "label1intLocationID"
        Me.label1intLocationID.TabIndex = 1
        Me.label1intLocationID.Tag = "labelintLocationID"
        Me.label1intLocationID.AutoSize = True
        Me.label1intLocationID.StyleSetName = "FieldUltraLabel"
        Me.label1intLocationID.Text = "int Location ID  :"
        Me.label1intLocationID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intLocationID.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.label1intLocationID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.label1intLocationID, 0, 0)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.label1intLocationID, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.label1intLocationID, 1)
        Me.label1intLocationID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intLocationID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintLocationID
        '
        Me.textintLocationID.Location = New System.Drawing.Point(0, 0)
        Me.textintLocationID.Name = "textintLocationID"
        Me.textintLocationID.Tag = "intLocationID"
        Me.textintLocationID.TabIndex = 0
        Me.textintLocationID.Size = New System.Drawing.Size(51, 22)
        Me.textintLocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintLocationID.Enter, AddressOf numericEditor_Enter
        Me.textintLocationID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintLocationID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.textintLocationID, 1, 0)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.textintLocationID, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.textintLocationID, 1)
        Me.textintLocationID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintLocationID.MinimumSize = New System.Drawing.Size(51, 22)
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.userControlDataGridvwMissingStockByLocation, 0, 1)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.userControlDataGridvwMissingStockByLocation, 2)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.userControlDataGridvwMissingStockByLocation, 1)
        Me.userControlDataGridvwMissingStockByLocation.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMissingStockByLocation.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMissingStockByLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaMissingStock)
        Me.userControlDataGridvwMissingStockByLocation.Name = "userControlDataGridvwMissingStockByLocation"
        Me.userControlDataGridvwMissingStockByLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMissingStockByLocation.DockPadding.All = 5
        Me.userControlDataGridvwMissingStockByLocation.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMissingStockByLocation.Size = New System.Drawing.Size(645, 350)
        Me.userControlDataGridvwMissingStockByLocation.FillAtStartup = False
        Me.userControlDataGridvwMissingStockByLocation.TabIndex = 6
        Me.ultraGridPrintDocument1.Grid = CType(Me.userControlDataGridvwMissingStockByLocation.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaMissingStockWorkWith"
        Me.Text = "Work With eaMissingStock"
        AddHandler Me.Load, AddressOf Me.vwMissingStockByLocationUserControl_Load
        Me.layoutManagerformeaMissingStock.ResumeLayout(False)
        Me.layoutManagerformeaMissingStock.PerformLayout()
        CType(Me.textintLocationID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private layoutManagerformeaMissingStock As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1intLocationID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintLocationID As UltraNumericEditor
    Protected WithEvents userControlDataGridvwMissingStockByLocation As vwMissingStockByLocationUserDataGrid

End Class
End Namespace
