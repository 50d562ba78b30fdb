Namespace SmartParts
    Partial Class vwAssetTypeUserControl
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

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As New System.Resources.ResourceManager(GetType(vwAssetTypeUserControl))
            Me.layoutManagerformeaAssetType = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaAssetType.SuspendLayout()
            CType(Me.layoutManagerformeaAssetType, System.Windows.Forms.Panel).AutoSize = True
            Me.layoutManagerformeaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaAssetType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaAssetType.AutoScroll = False
            Me.layoutManagerformeaAssetType.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaAssetType.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaAssetType.ColumnCount = 2
            Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
            Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
            Me.layoutManagerformeaAssetType.RowCount = 3
            Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.label1strAssetTypeName = New Infragistics.Win.Misc.UltraLabel
            Me.textstrAssetTypeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.label1strAssetTypeDescription = New Infragistics.Win.Misc.UltraLabel
            Me.textstrAssetTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.userControlDataGridvwAssetType = New NetAdvantage.SmartParts.vwAssetTypeUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            CType(Me.textstrAssetTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textstrAssetTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'label1strAssetTypeName
            '
            Me.label1strAssetTypeName.Name = "label1strAssetTypeName"
            Me.label1strAssetTypeName.TabIndex = 1
            Me.label1strAssetTypeName.Tag = "labelstrAssetTypeName"
            CType(Me.label1strAssetTypeName, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
            Me.label1strAssetTypeName.StyleSetName = "FieldUltraLabel"
            Me.label1strAssetTypeName.Text = "Asset Type Name     :"
            Me.label1strAssetTypeName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strAssetTypeName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.label1strAssetTypeName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaAssetType.Controls.Add(Me.label1strAssetTypeName, 0, 0)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1strAssetTypeName, 1)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1strAssetTypeName, 1)
            Me.label1strAssetTypeName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strAssetTypeName.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textstrAssetTypeName
            '
            Me.textstrAssetTypeName.Location = New System.Drawing.Point(0, 0)
            Me.textstrAssetTypeName.Name = "textstrAssetTypeName"
            Me.textstrAssetTypeName.Tag = "strAssetTypeName"
            Me.textstrAssetTypeName.TabIndex = 0
            Me.textstrAssetTypeName.Size = New System.Drawing.Size(366, 22)
            Me.textstrAssetTypeName.MaxLength = 50
            Me.layoutManagerformeaAssetType.Controls.Add(Me.textstrAssetTypeName, 1, 0)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textstrAssetTypeName, 1)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.textstrAssetTypeName, 1)
            Me.textstrAssetTypeName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrAssetTypeName.MinimumSize = New System.Drawing.Size(366, 22)
            '
            'label1strAssetTypeDescription
            '
            Me.label1strAssetTypeDescription.Name = "label1strAssetTypeDescription"
            Me.label1strAssetTypeDescription.TabIndex = 1
            Me.label1strAssetTypeDescription.Tag = "labelstrAssetTypeDescription"
            CType(Me.label1strAssetTypeDescription, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
            Me.label1strAssetTypeDescription.StyleSetName = "FieldUltraLabel"
            Me.label1strAssetTypeDescription.Text = "str Asset Type Description    :"
            Me.label1strAssetTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1strAssetTypeDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.label1strAssetTypeDescription.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformeaAssetType.Controls.Add(Me.label1strAssetTypeDescription, 0, 1)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1strAssetTypeDescription, 1)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1strAssetTypeDescription, 1)
            Me.label1strAssetTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1strAssetTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textstrAssetTypeDescription
            '
            Me.textstrAssetTypeDescription.Location = New System.Drawing.Point(0, 0)
            Me.textstrAssetTypeDescription.Name = "textstrAssetTypeDescription"
            Me.textstrAssetTypeDescription.Tag = "strAssetTypeDescription"
            Me.textstrAssetTypeDescription.TabIndex = 1
            Me.textstrAssetTypeDescription.Size = New System.Drawing.Size(576, 66)
            Me.textstrAssetTypeDescription.MaxLength = 250
            Me.textstrAssetTypeDescription.Multiline = True
            Me.layoutManagerformeaAssetType.Controls.Add(Me.textstrAssetTypeDescription, 1, 1)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textstrAssetTypeDescription, 1)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.textstrAssetTypeDescription, 1)
            Me.textstrAssetTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textstrAssetTypeDescription.MinimumSize = New System.Drawing.Size(576, 66)
            Me.textstrAssetTypeDescription.Dock = System.Windows.Forms.DockStyle.Fill
            '
            'userControlDataGridvwAssetType
            '
            Me.layoutManagerformeaAssetType.Controls.Add(Me.userControlDataGridvwAssetType, 0, 2)
            Me.layoutManagerformeaAssetType.SetColumnSpan(Me.userControlDataGridvwAssetType, 2)
            Me.layoutManagerformeaAssetType.SetRowSpan(Me.userControlDataGridvwAssetType, 1)
            Me.userControlDataGridvwAssetType.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwAssetType.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwAssetType.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Controls.Add(Me.layoutManagerformeaAssetType)
            userControlDataGridvwAssetType.Name = "userControlDataGridvwAssetType"
            userControlDataGridvwAssetType.Dock = System.Windows.Forms.DockStyle.Fill
            userControlDataGridvwAssetType.DockPadding.All = 5
            userControlDataGridvwAssetType.FillAtStartup = False
            userControlDataGridvwAssetType.TabIndex = 6
            userControlDataGridvwAssetType.Location = New System.Drawing.Point(0, 0)
            userControlDataGridvwAssetType.Size = New System.Drawing.Size(645, 350)
            ultraGridPrintDocument1.Grid = CType(userControlDataGridvwAssetType.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid)
            '
            'eaAssetTypeWorkWith
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "eaAssetTypeWorkWith"
            Me.Text = "Work With eaAssetType"
            AddHandler Me.Load, AddressOf Me.vwAssetTypeUserControl_Load
            Me.layoutManagerformeaAssetType.ResumeLayout(False)
            Me.layoutManagerformeaAssetType.PerformLayout()
            CType(Me.textstrAssetTypeName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textstrAssetTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
        Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
        Private layoutManagerformeaAssetType As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1strAssetTypeName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrAssetTypeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1strAssetTypeDescription As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textstrAssetTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents userControlDataGridvwAssetType As NetAdvantage.SmartParts.vwAssetTypeUserDataGrid
    End Class
End Namespace
