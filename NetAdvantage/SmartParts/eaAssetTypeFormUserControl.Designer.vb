Imports Infragistics.Win.UltraWinEditors
Imports ZenlaRix
Namespace SmartParts
Partial Class eaAssetTypeFormUserControl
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetTypeFormUserControl))
        Dim editorButtoneaAssetCategoryAssetCategoryID As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim editorButtonxCompaniesCompanyID As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaAssetType = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaAssetType = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAssetType.SuspendLayout()
        DirectCast(Me.layoutManagerformeaAssetType, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAssetType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAssetType.AutoScroll = False
        Me.layoutManagerformeaAssetType.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAssetType.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAssetType.ColumnCount = 2
        Me.layoutManagerformeaAssetType.RowCount = 13
        Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1AssetTypeName = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetTypeDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetTypeModel = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeModel = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetTypeLength = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeLength = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetTypeWidth = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeWidth = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetTypeHeight = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeHeight = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetTypeWeight = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeWeight = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetTypeCheckoutLength = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeCheckoutLength = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetCategoryID = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetCategoryID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetManufacturerID = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetManufacturerID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1CompanyID = New Infragistics.Win.Misc.UltraLabel
        Me.textCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetTypeIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkAssetTypeIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.textAssetTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeCheckoutLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetCategoryID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetManufacturerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textCompanyID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaAssetTypeDataSet1 = New ZenlaRix.eaAssetTypeDataSet
        CType(Me.dseaAssetTypeDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaAssetTypeDataSet1
        '
        Me.dseaAssetTypeDataSet1.DataSetName = "dseaAssetType"
        Me.dseaAssetTypeDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaAssetType
        '
        Me.bindingSourceeaAssetType.DataSource = Me.dseaAssetTypeDataSet1
        Me.bindingSourceeaAssetType.DataMember = "eaAssetType"
        CType(Me.bindingSourceeaAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1AssetTypeName
        '
        Me.label1AssetTypeName.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeName.Name = "label1AssetTypeName"
        Me.label1AssetTypeName.TabIndex = 1
        Me.label1AssetTypeName.Tag = "labelAssetTypeName"
        Me.label1AssetTypeName.Text = "Asset Type Name:"
        Me.label1AssetTypeName.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeName.AutoSize = True
        Me.label1AssetTypeName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeName.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeName, 0, 0)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeName, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeName, 1)
        Me.label1AssetTypeName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeName.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeName.Size = New System.Drawing.Size(126, 23)
        '
        'textAssetTypeName
        '
        Me.textAssetTypeName.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeName.Name = "textAssetTypeName"
        Me.textAssetTypeName.Tag = "AssetTypeName"
        Me.textAssetTypeName.TabIndex = 0
        Me.textAssetTypeName.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeName.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeName.ReadOnly = False
        Me.textAssetTypeName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAssetType, "AssetTypeName"))
        Me.textAssetTypeName.MaxLength = 50
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeName, 1, 0)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeName, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeName, 1)
        Me.textAssetTypeName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeName.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetTypeName.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetTypeDescription
        '
        Me.label1AssetTypeDescription.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeDescription.Name = "label1AssetTypeDescription"
        Me.label1AssetTypeDescription.TabIndex = 1
        Me.label1AssetTypeDescription.Tag = "labelAssetTypeDescription"
        Me.label1AssetTypeDescription.Text = "Asset Type Description:"
        Me.label1AssetTypeDescription.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeDescription.AutoSize = True
        Me.label1AssetTypeDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1AssetTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeDescription.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeDescription, 0, 1)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeDescription, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeDescription, 1)
        Me.label1AssetTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeDescription.Size = New System.Drawing.Size(161, 23)
        '
        'textAssetTypeDescription
        '
        Me.textAssetTypeDescription.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeDescription.Name = "textAssetTypeDescription"
        Me.textAssetTypeDescription.Tag = "AssetTypeDescription"
        Me.textAssetTypeDescription.TabIndex = 0
        Me.textAssetTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeDescription.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeDescription.ReadOnly = False
        Me.textAssetTypeDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAssetType, "AssetTypeDescription"))
        Me.textAssetTypeDescription.Multiline = True
        Me.textAssetTypeDescription.MaxLength = 250
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeDescription, 1, 1)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeDescription, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeDescription, 1)
        Me.textAssetTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeDescription.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textAssetTypeDescription.Size = New System.Drawing.Size(576, 66)
        Me.textAssetTypeDescription.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'label1AssetTypeModel
        '
        Me.label1AssetTypeModel.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeModel.Name = "label1AssetTypeModel"
        Me.label1AssetTypeModel.TabIndex = 1
        Me.label1AssetTypeModel.Tag = "labelAssetTypeModel"
        Me.label1AssetTypeModel.Text = "Asset Type Model:"
        Me.label1AssetTypeModel.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeModel.AutoSize = True
        Me.label1AssetTypeModel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeModel.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeModel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeModel.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeModel, 0, 2)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeModel, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeModel, 1)
        Me.label1AssetTypeModel.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeModel.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeModel.Size = New System.Drawing.Size(127, 23)
        '
        'textAssetTypeModel
        '
        Me.textAssetTypeModel.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeModel.Name = "textAssetTypeModel"
        Me.textAssetTypeModel.Tag = "AssetTypeModel"
        Me.textAssetTypeModel.TabIndex = 0
        Me.textAssetTypeModel.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeModel.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeModel.ReadOnly = False
        Me.textAssetTypeModel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAssetType, "AssetTypeModel"))
        Me.textAssetTypeModel.MaxLength = 50
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeModel, 1, 2)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeModel, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeModel, 1)
        Me.textAssetTypeModel.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeModel.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetTypeModel.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetTypeLength
        '
        Me.label1AssetTypeLength.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeLength.Name = "label1AssetTypeLength"
        Me.label1AssetTypeLength.TabIndex = 1
        Me.label1AssetTypeLength.Tag = "labelAssetTypeLength"
        Me.label1AssetTypeLength.Text = "Asset Type Length:"
        Me.label1AssetTypeLength.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeLength.AutoSize = True
        Me.label1AssetTypeLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeLength.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeLength.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeLength.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeLength, 0, 3)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeLength, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeLength, 1)
        Me.label1AssetTypeLength.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeLength.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeLength.Size = New System.Drawing.Size(133, 23)
        '
        'textAssetTypeLength
        '
        Me.textAssetTypeLength.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeLength.Name = "textAssetTypeLength"
        Me.textAssetTypeLength.Tag = "AssetTypeLength"
        Me.textAssetTypeLength.TabIndex = 0
        Me.textAssetTypeLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeLength.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeLength.ReadOnly = False
        Me.textAssetTypeLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetTypeLength.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetTypeLength.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetTypeLength"))
        Me.textAssetTypeLength.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetTypeLength.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeLength, 1, 3)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeLength, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeLength, 1)
        Me.textAssetTypeLength.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeLength.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetTypeLength.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetTypeWidth
        '
        Me.label1AssetTypeWidth.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeWidth.Name = "label1AssetTypeWidth"
        Me.label1AssetTypeWidth.TabIndex = 1
        Me.label1AssetTypeWidth.Tag = "labelAssetTypeWidth"
        Me.label1AssetTypeWidth.Text = "Asset Type Width:"
        Me.label1AssetTypeWidth.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeWidth.AutoSize = True
        Me.label1AssetTypeWidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeWidth.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeWidth.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeWidth.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeWidth, 0, 4)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeWidth, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeWidth, 1)
        Me.label1AssetTypeWidth.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeWidth.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeWidth.Size = New System.Drawing.Size(127, 23)
        '
        'textAssetTypeWidth
        '
        Me.textAssetTypeWidth.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeWidth.Name = "textAssetTypeWidth"
        Me.textAssetTypeWidth.Tag = "AssetTypeWidth"
        Me.textAssetTypeWidth.TabIndex = 0
        Me.textAssetTypeWidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeWidth.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeWidth.ReadOnly = False
        Me.textAssetTypeWidth.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetTypeWidth.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetTypeWidth.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetTypeWidth"))
        Me.textAssetTypeWidth.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetTypeWidth.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeWidth, 1, 4)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeWidth, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeWidth, 1)
        Me.textAssetTypeWidth.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeWidth.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetTypeWidth.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetTypeHeight
        '
        Me.label1AssetTypeHeight.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeHeight.Name = "label1AssetTypeHeight"
        Me.label1AssetTypeHeight.TabIndex = 1
        Me.label1AssetTypeHeight.Tag = "labelAssetTypeHeight"
        Me.label1AssetTypeHeight.Text = "Asset Type Height:"
        Me.label1AssetTypeHeight.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeHeight.AutoSize = True
        Me.label1AssetTypeHeight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeHeight.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeHeight.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeHeight.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeHeight, 0, 5)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeHeight, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeHeight, 1)
        Me.label1AssetTypeHeight.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeHeight.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeHeight.Size = New System.Drawing.Size(131, 23)
        '
        'textAssetTypeHeight
        '
        Me.textAssetTypeHeight.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeHeight.Name = "textAssetTypeHeight"
        Me.textAssetTypeHeight.Tag = "AssetTypeHeight"
        Me.textAssetTypeHeight.TabIndex = 0
        Me.textAssetTypeHeight.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeHeight.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeHeight.ReadOnly = False
        Me.textAssetTypeHeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetTypeHeight.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetTypeHeight.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetTypeHeight"))
        Me.textAssetTypeHeight.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetTypeHeight.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeHeight, 1, 5)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeHeight, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeHeight, 1)
        Me.textAssetTypeHeight.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeHeight.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetTypeHeight.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetTypeWeight
        '
        Me.label1AssetTypeWeight.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeWeight.Name = "label1AssetTypeWeight"
        Me.label1AssetTypeWeight.TabIndex = 1
        Me.label1AssetTypeWeight.Tag = "labelAssetTypeWeight"
        Me.label1AssetTypeWeight.Text = "Asset Type Weight:"
        Me.label1AssetTypeWeight.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeWeight.AutoSize = True
        Me.label1AssetTypeWeight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeWeight.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeWeight.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeWeight.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeWeight, 0, 6)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeWeight, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeWeight, 1)
        Me.label1AssetTypeWeight.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeWeight.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeWeight.Size = New System.Drawing.Size(134, 23)
        '
        'textAssetTypeWeight
        '
        Me.textAssetTypeWeight.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeWeight.Name = "textAssetTypeWeight"
        Me.textAssetTypeWeight.Tag = "AssetTypeWeight"
        Me.textAssetTypeWeight.TabIndex = 0
        Me.textAssetTypeWeight.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeWeight.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeWeight.ReadOnly = False
        Me.textAssetTypeWeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetTypeWeight.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetTypeWeight.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetTypeWeight"))
        Me.textAssetTypeWeight.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetTypeWeight.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeWeight, 1, 6)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeWeight, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeWeight, 1)
        Me.textAssetTypeWeight.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeWeight.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetTypeWeight.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetTypeCheckoutLength
        '
        Me.label1AssetTypeCheckoutLength.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeCheckoutLength.Name = "label1AssetTypeCheckoutLength"
        Me.label1AssetTypeCheckoutLength.TabIndex = 1
        Me.label1AssetTypeCheckoutLength.Tag = "labelAssetTypeCheckoutLength"
        Me.label1AssetTypeCheckoutLength.Text = "Asset Type Checkout Length:"
        Me.label1AssetTypeCheckoutLength.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeCheckoutLength.AutoSize = True
        Me.label1AssetTypeCheckoutLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeCheckoutLength.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeCheckoutLength.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeCheckoutLength.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeCheckoutLength, 0, 7)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeCheckoutLength, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeCheckoutLength, 1)
        Me.label1AssetTypeCheckoutLength.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeCheckoutLength.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeCheckoutLength.Size = New System.Drawing.Size(195, 23)
        '
        'textAssetTypeCheckoutLength
        '
        Me.textAssetTypeCheckoutLength.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeCheckoutLength.Name = "textAssetTypeCheckoutLength"
        Me.textAssetTypeCheckoutLength.Tag = "AssetTypeCheckoutLength"
        Me.textAssetTypeCheckoutLength.TabIndex = 0
        Me.textAssetTypeCheckoutLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeCheckoutLength.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeCheckoutLength.ReadOnly = False
        Me.textAssetTypeCheckoutLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetTypeCheckoutLength.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetTypeCheckoutLength.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetTypeCheckoutLength"))
        Me.textAssetTypeCheckoutLength.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetTypeCheckoutLength.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetTypeCheckoutLength, 1, 7)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetTypeCheckoutLength, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetTypeCheckoutLength, 1)
        Me.textAssetTypeCheckoutLength.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeCheckoutLength.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetTypeCheckoutLength.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetCategoryID
        '
        Me.label1AssetCategoryID.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetCategoryID.Name = "label1AssetCategoryID"
        Me.label1AssetCategoryID.TabIndex = 1
        Me.label1AssetCategoryID.Tag = "labelAssetCategoryID"
        Me.label1AssetCategoryID.Text = "Asset Category ID:"
        Me.label1AssetCategoryID.StyleSetName = "FieldUltraLabel"
        Me.label1AssetCategoryID.AutoSize = True
        Me.label1AssetCategoryID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetCategoryID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetCategoryID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetCategoryID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetCategoryID, 0, 8)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetCategoryID, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetCategoryID, 1)
        Me.label1AssetCategoryID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetCategoryID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetCategoryID.Size = New System.Drawing.Size(131, 23)
        '
        'textAssetCategoryID
        '
        Me.textAssetCategoryID.Location = New System.Drawing.Point(0, 0)
        Me.textAssetCategoryID.Name = "textAssetCategoryID"
        Me.textAssetCategoryID.Tag = "AssetCategoryID"
        Me.textAssetCategoryID.TabIndex = 0
        Me.textAssetCategoryID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetCategoryID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetCategoryID.ReadOnly = False
        Me.textAssetCategoryID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetCategoryID.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetCategoryID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetCategoryID"))
        Me.textAssetCategoryID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAssetCategoryID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textAssetCategoryID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textAssetCategoryID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButtoneaAssetCategoryAssetCategoryID.Key = "editorButtoneaAssetCategoryAssetCategoryID"
        editorButtoneaAssetCategoryAssetCategoryID.Tag = "editorButtoneaAssetCategoryAssetCategoryID"
        editorButtoneaAssetCategoryAssetCategoryID.Text = "..."
        Me.textAssetCategoryID.ButtonsRight.Add(editorButtoneaAssetCategoryAssetCategoryID)
        AddHandler Me.textAssetCategoryID.EditorButtonClick, AddressOf Me.CallPrompteaAssetCategoryAssetCategoryID
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetCategoryID, 1, 8)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetCategoryID, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetCategoryID, 1)
        Me.textAssetCategoryID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetCategoryID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAssetCategoryID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetManufacturerID
        '
        Me.label1AssetManufacturerID.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetManufacturerID.Name = "label1AssetManufacturerID"
        Me.label1AssetManufacturerID.TabIndex = 1
        Me.label1AssetManufacturerID.Tag = "labelAssetManufacturerID"
        Me.label1AssetManufacturerID.Text = "Asset Manufacturer ID - Company ID:"
        Me.label1AssetManufacturerID.StyleSetName = "FieldUltraLabel"
        Me.label1AssetManufacturerID.AutoSize = True
        Me.label1AssetManufacturerID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetManufacturerID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetManufacturerID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetManufacturerID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetManufacturerID, 0, 9)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetManufacturerID, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetManufacturerID, 1)
        Me.label1AssetManufacturerID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetManufacturerID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetManufacturerID.Size = New System.Drawing.Size(249, 23)
        '
        'textAssetManufacturerID
        '
        Me.textAssetManufacturerID.Location = New System.Drawing.Point(0, 0)
        Me.textAssetManufacturerID.Name = "textAssetManufacturerID"
        Me.textAssetManufacturerID.Tag = "AssetManufacturerID"
        Me.textAssetManufacturerID.TabIndex = 0
        Me.textAssetManufacturerID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetManufacturerID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetManufacturerID.ReadOnly = False
        Me.textAssetManufacturerID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetManufacturerID.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetManufacturerID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "AssetManufacturerID"))
        Me.textAssetManufacturerID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetManufacturerID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textAssetManufacturerID, 1, 9)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textAssetManufacturerID, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textAssetManufacturerID, 1)
        Me.textAssetManufacturerID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetManufacturerID.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetManufacturerID.Size = New System.Drawing.Size(51, 22)
        '
        'label1CompanyID
        '
        Me.label1CompanyID.Location = New System.Drawing.Point(0, 0)
        Me.label1CompanyID.Name = "label1CompanyID"
        Me.label1CompanyID.TabIndex = 1
        Me.label1CompanyID.Tag = "labelCompanyID"
        Me.label1CompanyID.Text = "Supplier ID:"
        Me.label1CompanyID.StyleSetName = "FieldUltraLabel"
        Me.label1CompanyID.AutoSize = True
        Me.label1CompanyID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1CompanyID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1CompanyID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1CompanyID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1CompanyID, 0, 10)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1CompanyID, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1CompanyID, 1)
        Me.label1CompanyID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1CompanyID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1CompanyID.Size = New System.Drawing.Size(89, 23)
        '
        'textCompanyID
        '
        Me.textCompanyID.Location = New System.Drawing.Point(0, 0)
        Me.textCompanyID.Name = "textCompanyID"
        Me.textCompanyID.Tag = "CompanyID"
        Me.textCompanyID.TabIndex = 0
        Me.textCompanyID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textCompanyID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textCompanyID.ReadOnly = False
        Me.textCompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textCompanyID.Enter, AddressOf Me.numericEditor_Enter
        Me.textCompanyID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetType, "CompanyID"))
        Me.textCompanyID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textCompanyID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textCompanyID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textCompanyID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButtonxCompaniesCompanyID.Key = "editorButtonxCompaniesCompanyID"
        editorButtonxCompaniesCompanyID.Tag = "editorButtonxCompaniesCompanyID"
        editorButtonxCompaniesCompanyID.Text = "..."
        Me.textCompanyID.ButtonsRight.Add(editorButtonxCompaniesCompanyID)
        AddHandler Me.textCompanyID.EditorButtonClick, AddressOf Me.CallPromptxCompaniesCompanyID
        Me.layoutManagerformeaAssetType.Controls.Add(Me.textCompanyID, 1, 10)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.textCompanyID, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.textCompanyID, 1)
        Me.textCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textCompanyID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textCompanyID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetTypeIsActive
        '
        Me.label1AssetTypeIsActive.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeIsActive.Name = "label1AssetTypeIsActive"
        Me.label1AssetTypeIsActive.TabIndex = 1
        Me.label1AssetTypeIsActive.Tag = "labelAssetTypeIsActive"
        Me.label1AssetTypeIsActive.Text = "Asset Type Is Active:"
        Me.label1AssetTypeIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1AssetTypeIsActive.AutoSize = True
        Me.label1AssetTypeIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeIsActive.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeIsActive.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetType.Controls.Add(Me.label1AssetTypeIsActive, 0, 11)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.label1AssetTypeIsActive, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.label1AssetTypeIsActive, 1)
        Me.label1AssetTypeIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeIsActive.Size = New System.Drawing.Size(144, 23)
        '
        'checkAssetTypeIsActive
        '
        Me.checkAssetTypeIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkAssetTypeIsActive.Name = "checkAssetTypeIsActive"
        Me.checkAssetTypeIsActive.Tag = "AssetTypeIsActive"
        Me.checkAssetTypeIsActive.TabIndex = 0
        Me.checkAssetTypeIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkAssetTypeIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.checkAssetTypeIsActive.Enabled = True
        Me.layoutManagerformeaAssetType.Controls.Add(Me.checkAssetTypeIsActive, 1, 11)
        Me.layoutManagerformeaAssetType.SetColumnSpan(Me.checkAssetTypeIsActive, 1)
        Me.layoutManagerformeaAssetType.SetRowSpan(Me.checkAssetTypeIsActive, 1)
        Me.checkAssetTypeIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkAssetTypeIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkAssetTypeIsActive.Size = New System.Drawing.Size(13, 13)
        Me.Controls.Add(Me.layoutManagerformeaAssetType)
        '
        'SetNullItem
        '
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        '
        'contextMenu1
        '
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        '
        'errorProvider1
        '
        Me.errorProvider1.DataSource = Me.bindingSourceeaAssetType
        '
        'errorProviderValidator1
        '
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaAssetTypeFormUserControl"
        Me.Text = "eaAssetType"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaAssetTypeFormUserControl_Load
        Me.layoutManagerformeaAssetType.ResumeLayout(False)
        Me.layoutManagerformeaAssetType.PerformLayout()
        CType(Me.bindingSourceeaAssetType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeCheckoutLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetCategoryID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetManufacturerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaAssetTypeDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

    Private bindingSourceeaAssetType As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaAssetType As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1AssetTypeName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetTypeDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetTypeModel As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeModel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1AssetTypeLength As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeLength As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetTypeWidth As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeWidth As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetTypeHeight As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeHeight As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetTypeWeight As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeWeight As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetTypeCheckoutLength As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetTypeCheckoutLength As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetCategoryID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetCategoryID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetManufacturerID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textAssetManufacturerID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1CompanyID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1AssetTypeIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkAssetTypeIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
End Namespace
