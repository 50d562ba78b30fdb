Imports System.Runtime.CompilerServices
Imports ZenlaRix
Imports ZenlaRix.eaMain
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.Utility
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Win
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.ObjectBuilder
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Deklarit.Win
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports ZenlaRix.Resources
Imports Microsoft.Practices.CompositeUI.WinForms


Namespace SmartParts

Partial Class vwAssetCategoryUserControl
    Inherits System.Windows.Forms.UserControl

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument

    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Private components As System.ComponentModel.IContainer = Nothing
    Private layoutManagerformeaAssetCategory As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strAssetCategoryDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetCategoryDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1boolIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkboolIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwAssetCategory As vwAssetCategoryUserDataGrid
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAssetCategoryUserControl))
        Me.layoutManagerformeaAssetCategory = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformeaAssetCategory.SuspendLayout()
        Me.layoutManagerformeaAssetCategory.AutoSize = True
        Me.layoutManagerformeaAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAssetCategory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAssetCategory.AutoScroll = False
        Me.layoutManagerformeaAssetCategory.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAssetCategory.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAssetCategory.ColumnCount = 2
        Me.layoutManagerformeaAssetCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAssetCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAssetCategory.RowCount = 3
        Me.layoutManagerformeaAssetCategory.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAssetCategory.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAssetCategory.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strAssetCategoryDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrAssetCategoryDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1boolIsActive = New Infragistics.Win.Misc.UltraLabel()
        Me.checkboolIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.userControlDataGridvwAssetCategory = New vwAssetCategoryUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrAssetCategoryDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strAssetCategoryDescription
        '
        Me.label1strAssetCategoryDescription.Name = "label1strAssetCategoryDescription"
        Me.label1strAssetCategoryDescription.TabIndex = 1
        Me.label1strAssetCategoryDescription.Tag = "labelstrAssetCategoryDescription"
        Me.label1strAssetCategoryDescription.AutoSize = True
        Me.label1strAssetCategoryDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strAssetCategoryDescription.Text = "str Asset Category Description  :"
        Me.label1strAssetCategoryDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strAssetCategoryDescription.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strAssetCategoryDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAssetCategory.Controls.Add(Me.label1strAssetCategoryDescription, 0, 0)
        Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.label1strAssetCategoryDescription, 1)
        Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.label1strAssetCategoryDescription, 1)
        Me.label1strAssetCategoryDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strAssetCategoryDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrAssetCategoryDescription
        '
        Me.textstrAssetCategoryDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrAssetCategoryDescription.Name = "textstrAssetCategoryDescription"
        Me.textstrAssetCategoryDescription.Tag = "strAssetCategoryDescription"
        Me.textstrAssetCategoryDescription.TabIndex = 0
        Me.textstrAssetCategoryDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrAssetCategoryDescription.MaxLength = 50
        Me.layoutManagerformeaAssetCategory.Controls.Add(Me.textstrAssetCategoryDescription, 1, 0)
        Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.textstrAssetCategoryDescription, 1)
        Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.textstrAssetCategoryDescription, 1)
        Me.textstrAssetCategoryDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAssetCategoryDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1boolIsActive
        '
        Me.label1boolIsActive.Name = "label1boolIsActive"
        Me.label1boolIsActive.TabIndex = 1
        Me.label1boolIsActive.Tag = "labelboolIsActive"
        Me.label1boolIsActive.AutoSize = True
        Me.label1boolIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1boolIsActive.Text = "bool Is Active :"
        Me.label1boolIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1boolIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1boolIsActive.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAssetCategory.Controls.Add(Me.label1boolIsActive, 0, 1)
        Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.label1boolIsActive, 1)
        Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.label1boolIsActive, 1)
        Me.label1boolIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1boolIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkboolIsActive
        '
        Me.checkboolIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkboolIsActive.Name = "checkboolIsActive"
        Me.checkboolIsActive.Tag = "boolIsActive"
        Me.checkboolIsActive.TabIndex = 1
        Me.checkboolIsActive.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformeaAssetCategory.Controls.Add(Me.checkboolIsActive, 1, 1)
        Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.checkboolIsActive, 1)
        Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.checkboolIsActive, 1)
        Me.checkboolIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkboolIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        Me.layoutManagerformeaAssetCategory.Controls.Add(Me.userControlDataGridvwAssetCategory, 0, 2)
        Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.userControlDataGridvwAssetCategory, 2)
        Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.userControlDataGridvwAssetCategory, 1)
        Me.userControlDataGridvwAssetCategory.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwAssetCategory.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAssetCategory)
        Me.userControlDataGridvwAssetCategory.Name = "userControlDataGridvwAssetCategory"
        Me.userControlDataGridvwAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwAssetCategory.DockPadding.All = 5
        Me.userControlDataGridvwAssetCategory.FillAtStartup = False
        Me.userControlDataGridvwAssetCategory.TabIndex = 6
        Me.userControlDataGridvwAssetCategory.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAssetCategory.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = CType(Me.userControlDataGridvwAssetCategory.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaAssetCategoryWorkWith"
        Me.Text = "Work With eaAssetCategory"
        AddHandler Me.Load, AddressOf Me.vwAssetCategoryUserControl_Load
        Me.layoutManagerformeaAssetCategory.ResumeLayout(False)
        Me.layoutManagerformeaAssetCategory.PerformLayout()
        CType(Me.textstrAssetCategoryDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
