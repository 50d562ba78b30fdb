Namespace SmartParts

Partial Class eaDepreciationFormUserControl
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
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim ResourceManager As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDepreciationFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaDepreciation = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaDepreciation = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaDepreciation.SuspendLayout()
        Me.layoutManagerformeaDepreciation.AutoSize = True
        Me.layoutManagerformeaDepreciation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaDepreciation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaDepreciation.AutoScroll = False
        Me.layoutManagerformeaDepreciation.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaDepreciation.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaDepreciation.ColumnCount = 2
        Me.layoutManagerformeaDepreciation.RowCount = 9
        Me.layoutManagerformeaDepreciation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaDepreciation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDepreciation.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1DepreciationPurchaseOrder = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationPurchaseOrder = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1DepreciationBeginDate = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerDepreciationBeginDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1DepreciationPurchaseDate = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerDepreciationPurchaseDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1DepreciationLastDepreciationDate = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerDepreciationLastDepreciationDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1DepreciationPurchaseCost = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationPurchaseCost = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1DepreciationSalvageValue = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationSalvageValue = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetID = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1DepreciationClassID = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationClassID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textDepreciationPurchaseOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationPurchaseCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationSalvageValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationClassID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaDepreciationDataSet1 = New ZenlaRix.eaDepreciationDataSet
        CType(Me.dseaDepreciationDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaDepreciationDataSet1
        '
        Me.dseaDepreciationDataSet1.DataSetName = "dseaDepreciation"
        Me.dseaDepreciationDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaDepreciation
        '
        Me.bindingSourceeaDepreciation.DataSource = Me.dseaDepreciationDataSet1
        Me.bindingSourceeaDepreciation.DataMember = "eaDepreciation"
        CType(Me.bindingSourceeaDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1DepreciationPurchaseOrder
        '
        Me.label1DepreciationPurchaseOrder.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationPurchaseOrder.Name = "label1DepreciationPurchaseOrder"
        Me.label1DepreciationPurchaseOrder.TabIndex = 1
        Me.label1DepreciationPurchaseOrder.Tag = "labelDepreciationPurchaseOrder"
        Me.label1DepreciationPurchaseOrder.Text = "Depreciation Purchase Order:"
        Me.label1DepreciationPurchaseOrder.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationPurchaseOrder.AutoSize = True
        Me.label1DepreciationPurchaseOrder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationPurchaseOrder.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationPurchaseOrder.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationPurchaseOrder.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationPurchaseOrder, 0, 0)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationPurchaseOrder, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationPurchaseOrder, 1)
        Me.label1DepreciationPurchaseOrder.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationPurchaseOrder.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationPurchaseOrder.Size = New System.Drawing.Size(198, 23)
        '
        'textDepreciationPurchaseOrder
        '
        Me.textDepreciationPurchaseOrder.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationPurchaseOrder.Name = "textDepreciationPurchaseOrder"
        Me.textDepreciationPurchaseOrder.Tag = "DepreciationPurchaseOrder"
        Me.textDepreciationPurchaseOrder.TabIndex = 0
        Me.textDepreciationPurchaseOrder.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDepreciationPurchaseOrder.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationPurchaseOrder.ReadOnly = False
        Me.textDepreciationPurchaseOrder.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaDepreciation, "DepreciationPurchaseOrder"))
        Me.textDepreciationPurchaseOrder.MaxLength = 50
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.textDepreciationPurchaseOrder, 1, 0)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.textDepreciationPurchaseOrder, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.textDepreciationPurchaseOrder, 1)
        Me.textDepreciationPurchaseOrder.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationPurchaseOrder.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textDepreciationPurchaseOrder.Size = New System.Drawing.Size(366, 22)
        '
        'label1DepreciationBeginDate
        '
        Me.label1DepreciationBeginDate.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationBeginDate.Name = "label1DepreciationBeginDate"
        Me.label1DepreciationBeginDate.TabIndex = 1
        Me.label1DepreciationBeginDate.Tag = "labelDepreciationBeginDate"
        Me.label1DepreciationBeginDate.Text = "Depreciation Begin Date:"
        Me.label1DepreciationBeginDate.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationBeginDate.AutoSize = True
        Me.label1DepreciationBeginDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationBeginDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationBeginDate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationBeginDate.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationBeginDate, 0, 1)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationBeginDate, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationBeginDate, 1)
        Me.label1DepreciationBeginDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationBeginDate.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationBeginDate.Size = New System.Drawing.Size(170, 23)
        '
        'datePickerDepreciationBeginDate
        '
        Me.datePickerDepreciationBeginDate.Location = New System.Drawing.Point(0, 0)
        Me.datePickerDepreciationBeginDate.Name = "datePickerDepreciationBeginDate"
        Me.datePickerDepreciationBeginDate.Tag = "DepreciationBeginDate"
        Me.datePickerDepreciationBeginDate.TabIndex = 0
        Me.datePickerDepreciationBeginDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerDepreciationBeginDate.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerDepreciationBeginDate.Enabled = True
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.datePickerDepreciationBeginDate, 1, 1)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.datePickerDepreciationBeginDate, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.datePickerDepreciationBeginDate, 1)
        Me.datePickerDepreciationBeginDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerDepreciationBeginDate.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerDepreciationBeginDate.Size = New System.Drawing.Size(100, 22)
        '
        'label1DepreciationPurchaseDate
        '
        Me.label1DepreciationPurchaseDate.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationPurchaseDate.Name = "label1DepreciationPurchaseDate"
        Me.label1DepreciationPurchaseDate.TabIndex = 1
        Me.label1DepreciationPurchaseDate.Tag = "labelDepreciationPurchaseDate"
        Me.label1DepreciationPurchaseDate.Text = "Depreciation Purchase Date:"
        Me.label1DepreciationPurchaseDate.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationPurchaseDate.AutoSize = True
        Me.label1DepreciationPurchaseDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationPurchaseDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationPurchaseDate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationPurchaseDate.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationPurchaseDate, 0, 2)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationPurchaseDate, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationPurchaseDate, 1)
        Me.label1DepreciationPurchaseDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationPurchaseDate.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationPurchaseDate.Size = New System.Drawing.Size(192, 23)
        '
        'datePickerDepreciationPurchaseDate
        '
        Me.datePickerDepreciationPurchaseDate.Location = New System.Drawing.Point(0, 0)
        Me.datePickerDepreciationPurchaseDate.Name = "datePickerDepreciationPurchaseDate"
        Me.datePickerDepreciationPurchaseDate.Tag = "DepreciationPurchaseDate"
        Me.datePickerDepreciationPurchaseDate.TabIndex = 0
        Me.datePickerDepreciationPurchaseDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerDepreciationPurchaseDate.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerDepreciationPurchaseDate.Enabled = True
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.datePickerDepreciationPurchaseDate, 1, 2)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.datePickerDepreciationPurchaseDate, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.datePickerDepreciationPurchaseDate, 1)
        Me.datePickerDepreciationPurchaseDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerDepreciationPurchaseDate.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerDepreciationPurchaseDate.Size = New System.Drawing.Size(100, 22)
        '
        'label1DepreciationLastDepreciationDate
        '
        Me.label1DepreciationLastDepreciationDate.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationLastDepreciationDate.Name = "label1DepreciationLastDepreciationDate"
        Me.label1DepreciationLastDepreciationDate.TabIndex = 1
        Me.label1DepreciationLastDepreciationDate.Tag = "labelDepreciationLastDepreciationDate"
        Me.label1DepreciationLastDepreciationDate.Text = "Depreciation Last Depreciation Date:"
        Me.label1DepreciationLastDepreciationDate.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationLastDepreciationDate.AutoSize = True
        Me.label1DepreciationLastDepreciationDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationLastDepreciationDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationLastDepreciationDate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationLastDepreciationDate.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationLastDepreciationDate, 0, 3)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationLastDepreciationDate, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationLastDepreciationDate, 1)
        Me.label1DepreciationLastDepreciationDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationLastDepreciationDate.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationLastDepreciationDate.Size = New System.Drawing.Size(244, 23)
        '
        'datePickerDepreciationLastDepreciationDate
        '
        Me.datePickerDepreciationLastDepreciationDate.Location = New System.Drawing.Point(0, 0)
        Me.datePickerDepreciationLastDepreciationDate.Name = "datePickerDepreciationLastDepreciationDate"
        Me.datePickerDepreciationLastDepreciationDate.Tag = "DepreciationLastDepreciationDate"
        Me.datePickerDepreciationLastDepreciationDate.TabIndex = 0
        Me.datePickerDepreciationLastDepreciationDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerDepreciationLastDepreciationDate.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerDepreciationLastDepreciationDate.Enabled = True
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.datePickerDepreciationLastDepreciationDate, 1, 3)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.datePickerDepreciationLastDepreciationDate, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.datePickerDepreciationLastDepreciationDate, 1)
        Me.datePickerDepreciationLastDepreciationDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerDepreciationLastDepreciationDate.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerDepreciationLastDepreciationDate.Size = New System.Drawing.Size(100, 22)
        '
        'label1DepreciationPurchaseCost
        '
        Me.label1DepreciationPurchaseCost.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationPurchaseCost.Name = "label1DepreciationPurchaseCost"
        Me.label1DepreciationPurchaseCost.TabIndex = 1
        Me.label1DepreciationPurchaseCost.Tag = "labelDepreciationPurchaseCost"
        Me.label1DepreciationPurchaseCost.Text = "Depreciation Purchase Cost:"
        Me.label1DepreciationPurchaseCost.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationPurchaseCost.AutoSize = True
        Me.label1DepreciationPurchaseCost.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationPurchaseCost.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationPurchaseCost.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationPurchaseCost.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationPurchaseCost, 0, 4)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationPurchaseCost, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationPurchaseCost, 1)
        Me.label1DepreciationPurchaseCost.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationPurchaseCost.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationPurchaseCost.Size = New System.Drawing.Size(190, 23)
        '
        'textDepreciationPurchaseCost
        '
        Me.textDepreciationPurchaseCost.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationPurchaseCost.Name = "textDepreciationPurchaseCost"
        Me.textDepreciationPurchaseCost.Tag = "DepreciationPurchaseCost"
        Me.textDepreciationPurchaseCost.TabIndex = 0
        Me.textDepreciationPurchaseCost.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDepreciationPurchaseCost.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationPurchaseCost.ReadOnly = False
        Me.textDepreciationPurchaseCost.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationPurchaseCost.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationPurchaseCost.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciation, "DepreciationPurchaseCost"))
        Me.textDepreciationPurchaseCost.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Integer]
        Me.textDepreciationPurchaseCost.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.textDepreciationPurchaseCost, 1, 4)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.textDepreciationPurchaseCost, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.textDepreciationPurchaseCost, 1)
        Me.textDepreciationPurchaseCost.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationPurchaseCost.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textDepreciationPurchaseCost.Size = New System.Drawing.Size(51, 22)
        '
        'label1DepreciationSalvageValue
        '
        Me.label1DepreciationSalvageValue.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationSalvageValue.Name = "label1DepreciationSalvageValue"
        Me.label1DepreciationSalvageValue.TabIndex = 1
        Me.label1DepreciationSalvageValue.Tag = "labelDepreciationSalvageValue"
        Me.label1DepreciationSalvageValue.Text = "Depreciation Salvage Value:"
        Me.label1DepreciationSalvageValue.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationSalvageValue.AutoSize = True
        Me.label1DepreciationSalvageValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationSalvageValue.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationSalvageValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationSalvageValue.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationSalvageValue, 0, 5)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationSalvageValue, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationSalvageValue, 1)
        Me.label1DepreciationSalvageValue.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationSalvageValue.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationSalvageValue.Size = New System.Drawing.Size(189, 23)
        '
        'textDepreciationSalvageValue
        '
        Me.textDepreciationSalvageValue.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationSalvageValue.Name = "textDepreciationSalvageValue"
        Me.textDepreciationSalvageValue.Tag = "DepreciationSalvageValue"
        Me.textDepreciationSalvageValue.TabIndex = 0
        Me.textDepreciationSalvageValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDepreciationSalvageValue.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationSalvageValue.ReadOnly = False
        Me.textDepreciationSalvageValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationSalvageValue.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationSalvageValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciation, "DepreciationSalvageValue"))
        Me.textDepreciationSalvageValue.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Integer]
        Me.textDepreciationSalvageValue.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.textDepreciationSalvageValue, 1, 5)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.textDepreciationSalvageValue, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.textDepreciationSalvageValue, 1)
        Me.textDepreciationSalvageValue.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationSalvageValue.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textDepreciationSalvageValue.Size = New System.Drawing.Size(51, 22)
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
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1AssetID, 0, 6)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1AssetID, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1AssetID, 1)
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
        Me.textAssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetID.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciation, "AssetID"))
        Me.textAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.textAssetID.MaxValue = Decimal.MaxValue
        Me.textAssetID.MinValue = Decimal.MinValue
        Me.textAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        EditorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton
        EditorButton1.Key = "editorButtoneaAssetAssetID"
        EditorButton1.Tag = "editorButtoneaAssetAssetID"
        EditorButton1.Text = "..."
        Me.textAssetID.ButtonsRight.Add(EditorButton1)
        AddHandler Me.textAssetID.EditorButtonClick, AddressOf Me.CallPrompteaAssetAssetID
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.textAssetID, 1, 6)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.textAssetID, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.textAssetID, 1)
        Me.textAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAssetID.Size = New System.Drawing.Size(119, 22)
        '
        'label1DepreciationClassID
        '
        Me.label1DepreciationClassID.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationClassID.Name = "label1DepreciationClassID"
        Me.label1DepreciationClassID.TabIndex = 1
        Me.label1DepreciationClassID.Tag = "labelDepreciationClassID"
        Me.label1DepreciationClassID.Text = "Depreciation Class ID:"
        Me.label1DepreciationClassID.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationClassID.AutoSize = True
        Me.label1DepreciationClassID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepreciationClassID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationClassID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepreciationClassID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.label1DepreciationClassID, 0, 7)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.label1DepreciationClassID, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.label1DepreciationClassID, 1)
        Me.label1DepreciationClassID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationClassID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationClassID.Size = New System.Drawing.Size(153, 23)
        '
        'textDepreciationClassID
        '
        Me.textDepreciationClassID.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationClassID.Name = "textDepreciationClassID"
        Me.textDepreciationClassID.Tag = "DepreciationClassID"
        Me.textDepreciationClassID.TabIndex = 0
        Me.textDepreciationClassID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDepreciationClassID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationClassID.ReadOnly = False
        Me.textDepreciationClassID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationClassID.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationClassID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciation, "DepreciationClassID"))
        Me.textDepreciationClassID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.textDepreciationClassID.MaxValue = Decimal.MaxValue
        Me.textDepreciationClassID.MinValue = Decimal.MinValue
        Me.textDepreciationClassID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        EditorButton2 = New Infragistics.Win.UltraWinEditors.EditorButton
        EditorButton2.Key = "editorButtoneaDepreciationClassDepreciationClassID"
        EditorButton2.Tag = "editorButtoneaDepreciationClassDepreciationClassID"
        EditorButton2.Text = "..."
        Me.textDepreciationClassID.ButtonsRight.Add(EditorButton2)
        AddHandler Me.textDepreciationClassID.EditorButtonClick, AddressOf Me.CallPrompteaDepreciationClassDepreciationClassID
        Me.layoutManagerformeaDepreciation.Controls.Add(Me.textDepreciationClassID, 1, 7)
        Me.layoutManagerformeaDepreciation.SetColumnSpan(Me.textDepreciationClassID, 1)
        Me.layoutManagerformeaDepreciation.SetRowSpan(Me.textDepreciationClassID, 1)
        Me.textDepreciationClassID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationClassID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textDepreciationClassID.Size = New System.Drawing.Size(119, 22)
        '
        'eaDepreciationFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaDepreciation)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaDepreciation
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaDepreciationFormUserControl"
        Me.Text = "eaDepreciation"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaDepreciationFormUserControl_Load
        Me.layoutManagerformeaDepreciation.ResumeLayout(False)
        Me.layoutManagerformeaDepreciation.PerformLayout()
        CType(Me.bindingSourceeaDepreciation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationPurchaseOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationPurchaseCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationSalvageValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationClassID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaDepreciationDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaDepreciation As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaDepreciation As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1DepreciationPurchaseOrder As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationPurchaseOrder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1DepreciationBeginDate As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerDepreciationBeginDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1DepreciationPurchaseDate As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerDepreciationPurchaseDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1DepreciationLastDepreciationDate As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerDepreciationLastDepreciationDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1DepreciationPurchaseCost As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationPurchaseCost As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1DepreciationSalvageValue As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationSalvageValue As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1DepreciationClassID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationClassID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
