Namespace SmartParts
Partial Class eaMissingStockFormUserControl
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
    Private components As System.ComponentModel.IContainer = Nothing
    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaMissingStock As System.Windows.Forms.BindingSource
    'The following lines define the control according to what is set from the designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim editorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMissingStockFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMissingStock = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMissingStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMissingStock = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMissingStock.SuspendLayout()
        '
        'layoutManagerform
        '
        Me.layoutManagerformeaMissingStock.AutoSize = True
        Me.layoutManagerformeaMissingStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMissingStock.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMissingStock.AutoScroll = False
        Me.layoutManagerformeaMissingStock.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMissingStock.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMissingStock.ColumnCount = 2
        Me.layoutManagerformeaMissingStock.RowCount = 4
        Me.layoutManagerformeaMissingStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaMissingStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaMissingStock.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaMissingStock.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaMissingStock.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaMissingStock.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1AssetID = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.labelAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.label1MissingStockLocationID = New Infragistics.Win.Misc.UltraLabel
        Me.textMissingStockLocationID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textMissingStockLocationID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMissingStockDataSet1 = New ZenlaRix.eaMissingStockDataSet()
        CType(Me.dseaMissingStockDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dseaMissingStockDataSet1.DataSetName = "dseaMissingStock"
        Me.dseaMissingStockDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.bindingSourceeaMissingStock.DataSource = Me.dseaMissingStockDataSet1
        Me.bindingSourceeaMissingStock.DataMember = "eaMissingStock"
        CType(Me.bindingSourceeaMissingStock, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1AssetID
        '
        Me.label1AssetID.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetID.Name = "label1AssetID"
        Me.label1AssetID.TabIndex = 1
        Me.label1AssetID.Tag = "labelAssetID"
        Me.label1AssetID.Text = "Asset ID:"
        Me.label1AssetID.StyleSetName = "FieldUltraLabel"
        Me.label1AssetID.AutoSize = True
        Me.label1AssetID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.label1AssetID, 0, 0)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.label1AssetID, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.label1AssetID, 1)
        Me.label1AssetID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetID.Size = New System.Drawing.Size(72, 23)
        '
        'textAssetID
        '
        Me.textAssetID.Location = New System.Drawing.Point(0, 0)
        Me.textAssetID.Name = "textAssetID"
        Me.textAssetID.Tag = "AssetID"
        Me.textAssetID.TabIndex = 0
        Me.textAssetID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetID.ReadOnly = False
        Me.textAssetID.PromptChar = " "c
        AddHandler Me.textAssetID.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMissingStock, "AssetID"))
        Me.textAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAssetID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textAssetID.MinValue = New Decimal(-1, -1, -1, True, CType(0, Byte))
        Me.textAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton()
        editorButton1.Key = "editorButtoneaAssetAssetID"
        editorButton1.Tag = "editorButtoneaAssetAssetID"
        editorButton1.Text = "..."
        Me.textAssetID.ButtonsRight.Add(editorButton1)
        AddHandler Me.textAssetID.EditorButtonClick, AddressOf Me.CallPrompteaAssetAssetID
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.textAssetID, 1, 0)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.textAssetID, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.textAssetID, 1)
        Me.textAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAssetID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetNo
        '
        Me.label1AssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetNo.Name = "label1AssetNo"
        Me.label1AssetNo.TabIndex = 1
        Me.label1AssetNo.Tag = "labelAssetNo"
        Me.label1AssetNo.Text = "Asset No:"
        Me.label1AssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1AssetNo.AutoSize = True
        Me.label1AssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.label1AssetNo, 0, 1)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.label1AssetNo, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.label1AssetNo, 1)
        Me.label1AssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetNo.Size = New System.Drawing.Size(73, 23)
        '
        'labelAssetNo
        '
        Me.labelAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.labelAssetNo.Name = "labelAssetNo"
        Me.labelAssetNo.Tag = "AssetNo"
        Me.labelAssetNo.TabIndex = 0
        Me.labelAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labelAssetNo.BackColor = System.Drawing.Color.Transparent
        Me.labelAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMissingStock, "AssetNo"))
        Me.labelAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.labelAssetNo, 1, 1)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.labelAssetNo, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.labelAssetNo, 1)
        Me.labelAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.labelAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.labelAssetNo.Size = New System.Drawing.Size(366, 22)
        '
        'label1MissingStockLocationID
        '
        Me.label1MissingStockLocationID.Location = New System.Drawing.Point(0, 0)
        Me.label1MissingStockLocationID.Name = "label1MissingStockLocationID"
        Me.label1MissingStockLocationID.TabIndex = 1
        Me.label1MissingStockLocationID.Tag = "labelMissingStockLocationID"
        Me.label1MissingStockLocationID.Text = "Missing Stock Location ID:"
        Me.label1MissingStockLocationID.StyleSetName = "FieldUltraLabel"
        Me.label1MissingStockLocationID.AutoSize = True
        Me.label1MissingStockLocationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MissingStockLocationID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MissingStockLocationID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MissingStockLocationID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.label1MissingStockLocationID, 0, 2)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.label1MissingStockLocationID, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.label1MissingStockLocationID, 1)
        Me.label1MissingStockLocationID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MissingStockLocationID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MissingStockLocationID.Size = New System.Drawing.Size(180, 23)
        '
        'textMissingStockLocationID
        '
        Me.textMissingStockLocationID.Location = New System.Drawing.Point(0, 0)
        Me.textMissingStockLocationID.Name = "textMissingStockLocationID"
        Me.textMissingStockLocationID.Tag = "MissingStockLocationID"
        Me.textMissingStockLocationID.TabIndex = 0
        Me.textMissingStockLocationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMissingStockLocationID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textMissingStockLocationID.ReadOnly = False
        Me.textMissingStockLocationID.PromptChar = " "c
        AddHandler Me.textMissingStockLocationID.Enter, AddressOf Me.numericEditor_Enter
        Me.textMissingStockLocationID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMissingStock, "MissingStockLocationID"))
        Me.textMissingStockLocationID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textMissingStockLocationID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaMissingStock.Controls.Add(Me.textMissingStockLocationID, 1, 2)
        Me.layoutManagerformeaMissingStock.SetColumnSpan(Me.textMissingStockLocationID, 1)
        Me.layoutManagerformeaMissingStock.SetRowSpan(Me.textMissingStockLocationID, 1)
        Me.textMissingStockLocationID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMissingStockLocationID.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textMissingStockLocationID.Size = New System.Drawing.Size(51, 22)
        '
        'eaMissingStockFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaMissingStock)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaMissingStock
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaMissingStockFormUserControl"
        Me.Text = "eaMissingStock"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaMissingStockFormUserControl_Load
        Me.layoutManagerformeaMissingStock.ResumeLayout(False)
        Me.layoutManagerformeaMissingStock.PerformLayout()
        CType(Me.bindingSourceeaMissingStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMissingStockLocationID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMissingStockDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected layoutManagerformeaMissingStock As System.Windows.Forms.TableLayoutPanel

#Region " Controls"
    Protected WithEvents label1AssetID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents labelAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents label1MissingStockLocationID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMissingStockLocationID As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#End Region


End Class
End Namespace
