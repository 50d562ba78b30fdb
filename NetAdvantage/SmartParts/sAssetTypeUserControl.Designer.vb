Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinMaskedEdit
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Namespace SmartParts
Partial Public Class sAssetTypeUserControl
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


    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private layoutManagerformeaAssetType As System.Windows.Forms.TableLayoutPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sAssetTypeUserControl))
        Me.layoutManagerformeaAssetType = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAssetType.SuspendLayout()
        CType(Me.layoutManagerformeaAssetType, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAssetType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAssetType.AutoScroll = False
        Me.layoutManagerformeaAssetType.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAssetType.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAssetType.ColumnCount = 2
        Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAssetType.RowCount = 4
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strSupplierName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrSupplierName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strCategoryDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCategoryDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strTypeName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrTypeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridsAssetType = New NetAdvantage.SmartParts.sAssetTypeUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSupplierName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrCategoryDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSupplierName
        '
        Me.label1strSupplierName.Name = "label1strSupplierName"
        Me.label1strSupplierName.TabIndex = 1
        Me.label1strSupplierName.Tag = "labelstrSupplierName"
        CType(Me.label1strSupplierName, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strSupplierName, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        Me.label1strSupplierName.Text = "str Supplier Name :"
        Me.label1strSupplierName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSupplierName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strSupplierName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1strSupplierName, 0, 0)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1strSupplierName, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1strSupplierName, 1)
        Me.label1strSupplierName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSupplierName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSupplierName
        '
        Me.textstrSupplierName.Location = New System.Drawing.Point(0, 0)
        Me.textstrSupplierName.Name = "textstrSupplierName"
        Me.textstrSupplierName.Tag = "strSupplierName"
        Me.textstrSupplierName.TabIndex = 0
        Me.textstrSupplierName.Size = New System.Drawing.Size(366, 22)
        Me.textstrSupplierName.MaxLength = 50
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textstrSupplierName, 1, 0)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textstrSupplierName, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textstrSupplierName, 1)
        Me.textstrSupplierName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSupplierName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strCategoryDescription
        '
        Me.label1strCategoryDescription.Name = "label1strCategoryDescription"
        Me.label1strCategoryDescription.TabIndex = 1
        Me.label1strCategoryDescription.Tag = "labelstrCategoryDescription"
        CType(Me.label1strCategoryDescription, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strCategoryDescription, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        Me.label1strCategoryDescription.Text = "str Category :"
        Me.label1strCategoryDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strCategoryDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strCategoryDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1strCategoryDescription, 0, 1)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1strCategoryDescription, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1strCategoryDescription, 1)
        Me.label1strCategoryDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strCategoryDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrCategoryDescription
        '
        Me.textstrCategoryDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrCategoryDescription.Name = "textstrCategoryDescription"
        Me.textstrCategoryDescription.Tag = "strCategoryDescription"
        Me.textstrCategoryDescription.TabIndex = 1
        Me.textstrCategoryDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrCategoryDescription.MaxLength = 50
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textstrCategoryDescription, 1, 1)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textstrCategoryDescription, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textstrCategoryDescription, 1)
        Me.textstrCategoryDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCategoryDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strTypeName
        '
        Me.label1strTypeName.Name = "label1strTypeName"
        Me.label1strTypeName.TabIndex = 1
        Me.label1strTypeName.Tag = "labelstrTypeName"
        CType(Me.label1strTypeName, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strTypeName, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        Me.label1strTypeName.Text = "str Type Name :"
        Me.label1strTypeName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strTypeName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strTypeName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1strTypeName, 0, 2)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1strTypeName, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1strTypeName, 1)
        Me.label1strTypeName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strTypeName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrTypeName
        '
        Me.textstrTypeName.Location = New System.Drawing.Point(0, 0)
        Me.textstrTypeName.Name = "textstrTypeName"
        Me.textstrTypeName.Tag = "strTypeName"
        Me.textstrTypeName.TabIndex = 2
        Me.textstrTypeName.Size = New System.Drawing.Size(366, 22)
        Me.textstrTypeName.MaxLength = 50
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textstrTypeName, 1, 2)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textstrTypeName, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textstrTypeName, 1)
        Me.textstrTypeName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrTypeName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridsAssetType
        '
        Me.layoutManagerformeaAssetType.Controls.Add(Me.userControlDataGridsAssetType, 0, 3)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.userControlDataGridsAssetType, 2)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.userControlDataGridsAssetType, 1)
        Me.userControlDataGridsAssetType.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridsAssetType.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridsAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAssetType)
        Me.userControlDataGridsAssetType.Name = "userControlDataGridsAssetType"
        Me.userControlDataGridsAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsAssetType.DockPadding.All = 5
        Me.userControlDataGridsAssetType.FillAtStartup = False
        Me.userControlDataGridsAssetType.TabIndex = 6
        Me.userControlDataGridsAssetType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsAssetType.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsAssetType.DataGrid
        '
        'eaAssetTypeWorkWith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaAssetTypeWorkWith"
        MyBase.Text = "Work With eaAssetType"
        AddHandler Load, New System.EventHandler(AddressOf Me.sAssetTypeUserControl_Load)
        Me.layoutManagerformeaAssetType.ResumeLayout(False)
        Me.layoutManagerformeaAssetType.PerformLayout()
        CType(Me.textstrSupplierName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrCategoryDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Protected WithEvents label1strSupplierName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSupplierName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strCategoryDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCategoryDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strTypeName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrTypeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridsAssetType As NetAdvantage.SmartParts.sAssetTypeUserDataGrid
End Class
End Namespace
