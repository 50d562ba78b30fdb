Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace SmartParts
    Partial Class vwAssetTypeMobileUserControl
        Inherits UserControl

        Private components As System.ComponentModel.IContainer

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

        Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
        Private layoutManagerformeaMobileNewAssetType As TableLayoutPanel


        Protected WithEvents label1strAssetTypeName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrAssetTypeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1strAssetTypeDescription As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrAssetTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents userControlDataGridvwAssetTypeMobile As NetAdvantage.SmartParts.vwAssetTypeMobileUserDataGrid
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()

            Me.components = New System.ComponentModel.Container()
            Dim resourceManager As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAssetTypeMobileUserControl))
            Me.layoutManagerformeaMobileNewAssetType = New TableLayoutPanel()
            Me.layoutManagerformeaMobileNewAssetType.SuspendLayout()
            Me.layoutManagerformeaMobileNewAssetType.AutoSize = True
            Me.layoutManagerformeaMobileNewAssetType.Dock = DockStyle.Fill
            Me.layoutManagerformeaMobileNewAssetType.AutoSizeMode = AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaMobileNewAssetType.AutoScroll = False
            Me.layoutManagerformeaMobileNewAssetType.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaMobileNewAssetType.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaMobileNewAssetType.ColumnCount = 2
            Me.layoutManagerformeaMobileNewAssetType.ColumnStyles.Add(New ColumnStyle())
            Me.layoutManagerformeaMobileNewAssetType.ColumnStyles.Add(New ColumnStyle())
            Me.layoutManagerformeaMobileNewAssetType.RowCount = 3
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New RowStyle())
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New RowStyle())
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New RowStyle())


            Me.label1strAssetTypeName = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrAssetTypeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1strAssetTypeDescription = New Infragistics.Win.Misc.UltraLabel()
            Me.textstrAssetTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.userControlDataGridvwAssetTypeMobile = New NetAdvantage.SmartParts.vwAssetTypeMobileUserDataGrid()
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)

            CType(Me.textstrAssetTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textstrAssetTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()


            Me.label1strAssetTypeName.Name = "label1strAssetTypeName"
            Me.label1strAssetTypeName.TabIndex = 1
            Me.label1strAssetTypeName.Tag = "labelstrAssetTypeName"
            Me.label1strAssetTypeName.AutoSize = True
            Me.label1strAssetTypeName.StyleSetName = "FieldUltraLabel"
            Me.label1strAssetTypeName.Text = "str Asset Type Name :"
            Me.label1strAssetTypeName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strAssetTypeName.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            Me.label1strAssetTypeName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.label1strAssetTypeName, 0, 0)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.label1strAssetTypeName, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.label1strAssetTypeName, 1)
            Me.label1strAssetTypeName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strAssetTypeName.MinimumSize = New System.Drawing.Size(0, 0)



            Me.textstrAssetTypeName.Location = New System.Drawing.Point(0, 0)
            Me.textstrAssetTypeName.Name = "textstrAssetTypeName"
            Me.textstrAssetTypeName.Tag = "strAssetTypeName"
            Me.textstrAssetTypeName.TabIndex = 0
            Me.textstrAssetTypeName.Size = New System.Drawing.Size(366, 22)
            Me.textstrAssetTypeName.MaxLength = 50

            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.textstrAssetTypeName, 1, 0)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.textstrAssetTypeName, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.textstrAssetTypeName, 1)
            Me.textstrAssetTypeName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrAssetTypeName.MinimumSize = New System.Drawing.Size(366, 22)

            Me.label1strAssetTypeDescription.Name = "label1strAssetTypeDescription"
            Me.label1strAssetTypeDescription.TabIndex = 1
            Me.label1strAssetTypeDescription.Tag = "labelstrAssetTypeDescription"
            Me.label1strAssetTypeDescription.AutoSize = True
            Me.label1strAssetTypeDescription.StyleSetName = "FieldUltraLabel"
            Me.label1strAssetTypeDescription.Text = "str Asset Type Description :"
            Me.label1strAssetTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strAssetTypeDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            Me.label1strAssetTypeDescription.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.label1strAssetTypeDescription, 0, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.label1strAssetTypeDescription, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.label1strAssetTypeDescription, 1)
            Me.label1strAssetTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strAssetTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)



            Me.textstrAssetTypeDescription.Location = New System.Drawing.Point(0, 0)
            Me.textstrAssetTypeDescription.Name = "textstrAssetTypeDescription"
            Me.textstrAssetTypeDescription.Tag = "strAssetTypeDescription"
            Me.textstrAssetTypeDescription.TabIndex = 1
            Me.textstrAssetTypeDescription.Size = New System.Drawing.Size(576, 66)
            Me.textstrAssetTypeDescription.MaxLength = 250
            Me.textstrAssetTypeDescription.Multiline = True
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.textstrAssetTypeDescription, 1, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.textstrAssetTypeDescription, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.textstrAssetTypeDescription, 1)
            Me.textstrAssetTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrAssetTypeDescription.MinimumSize = New System.Drawing.Size(576, 66)
            Me.textstrAssetTypeDescription.Dock = DockStyle.Fill



            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.userControlDataGridvwAssetTypeMobile, 0, 2)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.userControlDataGridvwAssetTypeMobile, 2)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.userControlDataGridvwAssetTypeMobile, 1)
            Me.userControlDataGridvwAssetTypeMobile.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwAssetTypeMobile.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwAssetTypeMobile.Dock = DockStyle.Fill


            Me.Controls.Add(layoutManagerformeaMobileNewAssetType)
            Me.userControlDataGridvwAssetTypeMobile.Name = "userControlDataGridvwAssetTypeMobile"
            Me.userControlDataGridvwAssetTypeMobile.Dock = DockStyle.Fill
            Me.userControlDataGridvwAssetTypeMobile.DockPadding.All = 5
            Me.userControlDataGridvwAssetTypeMobile.FillAtStartup = False
            Me.userControlDataGridvwAssetTypeMobile.TabIndex = 6
            Me.userControlDataGridvwAssetTypeMobile.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwAssetTypeMobile.Size = New System.Drawing.Size(645, 350)


            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAssetTypeMobile.DataGrid
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
            Me.AutoScaleMode = AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "eaMobileNewAssetTypeWorkWith"
            Me.Text = "Work With eaMobileNewAssetType"
            AddHandler Load, New EventHandler(AddressOf vwAssetTypeMobileUserControl_Load)
            Me.layoutManagerformeaMobileNewAssetType.ResumeLayout(False)
            Me.layoutManagerformeaMobileNewAssetType.PerformLayout()
            CType(Me.textstrAssetTypeName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textstrAssetTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub
    End Class
End Namespace
