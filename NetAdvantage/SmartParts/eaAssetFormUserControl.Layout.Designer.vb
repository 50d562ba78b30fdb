Namespace SmartParts
Partial Class eaAssetFormUserControl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaAsset = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAsset.SuspendLayout()
        CType(Me.layoutManagerformeaAsset, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAsset.AutoScroll = False
        Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAsset.ColumnCount = 2
        Me.layoutManagerformeaAsset.RowCount = 31
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1SiteID = New Infragistics.Win.Misc.UltraLabel
        Me.labelSiteID = New Infragistics.Win.Misc.UltraLabel
        Me.label1LocationID = New Infragistics.Win.Misc.UltraLabel
        Me.textLocationID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1DepartmentID = New Infragistics.Win.Misc.UltraLabel
        Me.textDepartmentID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetSerialNo = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetSerialNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1ConditionID = New Infragistics.Win.Misc.UltraLabel
        Me.textConditionID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetAdditionalInfo = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetAdditionalInfo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1MaintenanceID = New Infragistics.Win.Misc.UltraLabel
        Me.textMaintenanceID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetUserDefined1 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetUserDefined3 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetUserDefined2 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetUserDefined4 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetUserDefined5 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetUserDefined6 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined6 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetUserDefined7 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined7 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetUserDefined8 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined8 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetUserDefined9 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined9 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetUserDefined10 = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetUserDefined10 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetUserDefined11 = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetUserDefined11 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1AssetUserDefined12 = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetUserDefined12 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1AssetUserDefined13 = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetUserDefined13 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1AssetUserDefined14 = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetUserDefined14 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1AssetUserDefined15 = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetUserDefined15 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1AssetTypeID = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AssetIsDisposed = New Infragistics.Win.Misc.UltraLabel
        Me.checkAssetIsDisposed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.label1AssetPictureBlob = New Infragistics.Win.Misc.UltraLabel
        Me.labelAssetPicture = New Infragistics.Win.Misc.UltraLabel
        Me.label1AssetIsMaintained = New Infragistics.Win.Misc.UltraLabel
        Me.checkAssetIsMaintained = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.label1AssetDueBackDate = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetDueBackDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1AssetIsCheckedOut = New Infragistics.Win.Misc.UltraLabel
        Me.checkAssetIsCheckedOut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.label1AssetNextMaintenance = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerAssetNextMaintenance = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        CType(Me.textLocationID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetSerialNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textConditionID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetAdditionalInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textMaintenanceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetUserDefined10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaAssetDataSet1 = New ZenlaRix.eaAssetDataSet
        CType(Me.dseaAssetDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaAssetDataSet1
        '
        Me.dseaAssetDataSet1.DataSetName = "dseaAsset"
        Me.dseaAssetDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaAsset
        '
        Me.bindingSourceeaAsset.DataSource = Me.dseaAssetDataSet1
        Me.bindingSourceeaAsset.DataMember = "eaAsset"
        CType(Me.bindingSourceeaAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1SiteID
        '
        Me.label1SiteID.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteID.Name = "label1SiteID"
        Me.label1SiteID.TabIndex = 1
        Me.label1SiteID.Tag = "labelSiteID"
        Me.label1SiteID.Text = "Site ID:"
        Me.label1SiteID.StyleSetName = "FieldUltraLabel"
        CType(Me.label1SiteID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1SiteID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1SiteID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1SiteID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1SiteID, 0, 0)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1SiteID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1SiteID, 1)
        Me.label1SiteID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteID.Size = New System.Drawing.Size(62, 23)
        '
        'labelSiteID
        '
        Me.labelSiteID.Location = New System.Drawing.Point(0, 0)
        Me.labelSiteID.Name = "labelSiteID"
        Me.labelSiteID.Tag = "SiteID"
        Me.labelSiteID.TabIndex = 0
        Me.labelSiteID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labelSiteID.BackColor = System.Drawing.Color.Transparent
        Me.labelSiteID.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        Me.labelSiteID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "SiteID"))
        Me.labelSiteID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.layoutManagerformeaAsset.Controls.Add(Me.labelSiteID, 1, 0)
        layoutManagerformeaAsset.SetColumnSpan(Me.labelSiteID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.labelSiteID, 1)
        Me.labelSiteID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.labelSiteID.MinimumSize = New System.Drawing.Size(99, 22)
        Me.labelSiteID.Size = New System.Drawing.Size(99, 22)
        '
        'label1LocationID
        '
        Me.label1LocationID.Location = New System.Drawing.Point(0, 0)
        Me.label1LocationID.Name = "label1LocationID"
        Me.label1LocationID.TabIndex = 1
        Me.label1LocationID.Tag = "labelLocationID"
        Me.label1LocationID.Text = "Location ID:"
        Me.label1LocationID.StyleSetName = "FieldUltraLabel"
        CType(Me.label1LocationID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1LocationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1LocationID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1LocationID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1LocationID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1LocationID, 0, 1)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1LocationID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1LocationID, 1)
        Me.label1LocationID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1LocationID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1LocationID.Size = New System.Drawing.Size(91, 23)
        '
        'textLocationID
        '
        Me.textLocationID.Location = New System.Drawing.Point(0, 0)
        Me.textLocationID.Name = "textLocationID"
        Me.textLocationID.Tag = "LocationID"
        Me.textLocationID.TabIndex = 0
        Me.textLocationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textLocationID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textLocationID.ReadOnly = False
        Me.textLocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textLocationID.Enter, AddressOf Me.numericEditor_Enter
        Me.textLocationID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "LocationID"))
        Me.textLocationID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textLocationID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textLocationID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textLocationID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Dim editorButtoneaLocationLocationID As New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtoneaLocationLocationID.Key = "editorButtoneaLocationLocationID"
        editorButtoneaLocationLocationID.Tag = "editorButtoneaLocationLocationID"
        editorButtoneaLocationLocationID.Text = "..."
        Me.textLocationID.ButtonsRight.Add(editorButtoneaLocationLocationID)
        AddHandler Me.textLocationID.EditorButtonClick, AddressOf Me.CallPrompteaLocationLocationID
        Me.layoutManagerformeaAsset.Controls.Add(Me.textLocationID, 1, 1)
        layoutManagerformeaAsset.SetColumnSpan(Me.textLocationID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textLocationID, 1)
        Me.textLocationID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textLocationID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textLocationID.Size = New System.Drawing.Size(119, 22)
        '
        'label1DepartmentID
        '
        Me.label1DepartmentID.Location = New System.Drawing.Point(0, 0)
        Me.label1DepartmentID.Name = "label1DepartmentID"
        Me.label1DepartmentID.TabIndex = 1
        Me.label1DepartmentID.Tag = "labelDepartmentID"
        Me.label1DepartmentID.Text = "Department ID:"
        Me.label1DepartmentID.StyleSetName = "FieldUltraLabel"
        CType(Me.label1DepartmentID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1DepartmentID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DepartmentID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepartmentID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1DepartmentID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1DepartmentID, 0, 2)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1DepartmentID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1DepartmentID, 1)
        Me.label1DepartmentID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepartmentID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepartmentID.Size = New System.Drawing.Size(113, 23)
        '
        'textDepartmentID
        '
        Me.textDepartmentID.Location = New System.Drawing.Point(0, 0)
        Me.textDepartmentID.Name = "textDepartmentID"
        Me.textDepartmentID.Tag = "DepartmentID"
        Me.textDepartmentID.TabIndex = 0
        Me.textDepartmentID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDepartmentID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepartmentID.ReadOnly = False
        Me.textDepartmentID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepartmentID.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepartmentID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "DepartmentID"))
        Me.textDepartmentID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textDepartmentID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textDepartmentID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textDepartmentID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Dim editorButtonxDepartmentDepartmentID As New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtonxDepartmentDepartmentID.Key = "editorButtonxDepartmentDepartmentID"
        editorButtonxDepartmentDepartmentID.Tag = "editorButtonxDepartmentDepartmentID"
        editorButtonxDepartmentDepartmentID.Text = "..."
        Me.textDepartmentID.ButtonsRight.Add(editorButtonxDepartmentDepartmentID)
        AddHandler Me.textDepartmentID.EditorButtonClick, AddressOf Me.CallPromptxDepartmentDepartmentID
        Me.layoutManagerformeaAsset.Controls.Add(Me.textDepartmentID, 1, 2)
        layoutManagerformeaAsset.SetColumnSpan(Me.textDepartmentID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textDepartmentID, 1)
        Me.textDepartmentID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepartmentID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textDepartmentID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetSerialNo
        '
        Me.label1AssetSerialNo.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetSerialNo.Name = "label1AssetSerialNo"
        Me.label1AssetSerialNo.TabIndex = 1
        Me.label1AssetSerialNo.Tag = "labelAssetSerialNo"
        Me.label1AssetSerialNo.Text = "Asset Serial No:"
        Me.label1AssetSerialNo.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetSerialNo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetSerialNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetSerialNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetSerialNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetSerialNo, 0, 3)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetSerialNo, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetSerialNo, 1)
        Me.label1AssetSerialNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetSerialNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetSerialNo.Size = New System.Drawing.Size(112, 23)
        '
        'textAssetSerialNo
        '
        Me.textAssetSerialNo.Location = New System.Drawing.Point(0, 0)
        Me.textAssetSerialNo.Name = "textAssetSerialNo"
        Me.textAssetSerialNo.Tag = "AssetSerialNo"
        Me.textAssetSerialNo.TabIndex = 0
        Me.textAssetSerialNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetSerialNo.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetSerialNo.ReadOnly = False
        Me.textAssetSerialNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetSerialNo"))
        Me.textAssetSerialNo.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetSerialNo, 1, 3)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetSerialNo, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetSerialNo, 1)
        Me.textAssetSerialNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetSerialNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetSerialNo.Size = New System.Drawing.Size(366, 22)
        '
        'label1ConditionID
        '
        Me.label1ConditionID.Location = New System.Drawing.Point(0, 0)
        Me.label1ConditionID.Name = "label1ConditionID"
        Me.label1ConditionID.TabIndex = 1
        Me.label1ConditionID.Tag = "labelConditionID"
        Me.label1ConditionID.Text = "Condition ID:"
        Me.label1ConditionID.StyleSetName = "FieldUltraLabel"
        CType(Me.label1ConditionID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1ConditionID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1ConditionID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1ConditionID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1ConditionID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1ConditionID, 0, 4)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1ConditionID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1ConditionID, 1)
        Me.label1ConditionID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1ConditionID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1ConditionID.Size = New System.Drawing.Size(98, 23)
        '
        'textConditionID
        '
        Me.textConditionID.Location = New System.Drawing.Point(0, 0)
        Me.textConditionID.Name = "textConditionID"
        Me.textConditionID.Tag = "ConditionID"
        Me.textConditionID.TabIndex = 0
        Me.textConditionID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textConditionID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textConditionID.ReadOnly = False
        Me.textConditionID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textConditionID.Enter, AddressOf Me.numericEditor_Enter
        Me.textConditionID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "ConditionID"))
        Me.textConditionID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textConditionID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textConditionID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textConditionID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Dim editorButtoneaConditionConditionID As New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtoneaConditionConditionID.Key = "editorButtoneaConditionConditionID"
        editorButtoneaConditionConditionID.Tag = "editorButtoneaConditionConditionID"
        editorButtoneaConditionConditionID.Text = "..."
        Me.textConditionID.ButtonsRight.Add(editorButtoneaConditionConditionID)
        AddHandler Me.textConditionID.EditorButtonClick, AddressOf Me.CallPrompteaConditionConditionID
        Me.layoutManagerformeaAsset.Controls.Add(Me.textConditionID, 1, 4)
        layoutManagerformeaAsset.SetColumnSpan(Me.textConditionID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textConditionID, 1)
        Me.textConditionID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textConditionID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textConditionID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetAdditionalInfo
        '
        Me.label1AssetAdditionalInfo.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetAdditionalInfo.Name = "label1AssetAdditionalInfo"
        Me.label1AssetAdditionalInfo.TabIndex = 1
        Me.label1AssetAdditionalInfo.Tag = "labelAssetAdditionalInfo"
        Me.label1AssetAdditionalInfo.Text = "Asset Additional Info:"
        Me.label1AssetAdditionalInfo.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetAdditionalInfo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetAdditionalInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1AssetAdditionalInfo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetAdditionalInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetAdditionalInfo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetAdditionalInfo, 0, 5)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetAdditionalInfo, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetAdditionalInfo, 1)
        Me.label1AssetAdditionalInfo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetAdditionalInfo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetAdditionalInfo.Size = New System.Drawing.Size(149, 23)
        '
        'textAssetAdditionalInfo
        '
        Me.textAssetAdditionalInfo.Location = New System.Drawing.Point(0, 0)
        Me.textAssetAdditionalInfo.Name = "textAssetAdditionalInfo"
        Me.textAssetAdditionalInfo.Tag = "AssetAdditionalInfo"
        Me.textAssetAdditionalInfo.TabIndex = 0
        Me.textAssetAdditionalInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetAdditionalInfo.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetAdditionalInfo.ReadOnly = False
        Me.textAssetAdditionalInfo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetAdditionalInfo"))
        Me.textAssetAdditionalInfo.Multiline = True
        Me.textAssetAdditionalInfo.MaxLength = 250
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetAdditionalInfo, 1, 5)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetAdditionalInfo, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetAdditionalInfo, 1)
        Me.textAssetAdditionalInfo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetAdditionalInfo.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textAssetAdditionalInfo.Size = New System.Drawing.Size(576, 66)
        Me.textAssetAdditionalInfo.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'label1MaintenanceID
        '
        Me.label1MaintenanceID.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceID.Name = "label1MaintenanceID"
        Me.label1MaintenanceID.TabIndex = 1
        Me.label1MaintenanceID.Tag = "labelMaintenanceID"
        Me.label1MaintenanceID.Text = "Maintenance ID:"
        Me.label1MaintenanceID.StyleSetName = "FieldUltraLabel"
        CType(Me.label1MaintenanceID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1MaintenanceID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1MaintenanceID, 0, 6)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1MaintenanceID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1MaintenanceID, 1)
        Me.label1MaintenanceID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceID.Size = New System.Drawing.Size(118, 23)
        '
        'textMaintenanceID
        '
        Me.textMaintenanceID.Location = New System.Drawing.Point(0, 0)
        Me.textMaintenanceID.Name = "textMaintenanceID"
        Me.textMaintenanceID.Tag = "MaintenanceID"
        Me.textMaintenanceID.TabIndex = 0
        Me.textMaintenanceID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMaintenanceID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textMaintenanceID.ContextMenu = Me.contextMenu1
        Me.textMaintenanceID.ReadOnly = False
        Me.textMaintenanceID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textMaintenanceID.Enter, AddressOf Me.numericEditor_Enter
        Me.textMaintenanceID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "MaintenanceID"))
        Me.textMaintenanceID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textMaintenanceID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textMaintenanceID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textMaintenanceID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Me.textMaintenanceID.Nullable = True
        Dim editorButtoneaMaintenanceMaintenanceID As New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtoneaMaintenanceMaintenanceID.Key = "editorButtoneaMaintenanceMaintenanceID"
        editorButtoneaMaintenanceMaintenanceID.Tag = "editorButtoneaMaintenanceMaintenanceID"
        editorButtoneaMaintenanceMaintenanceID.Text = "..."
        Me.textMaintenanceID.ButtonsRight.Add(editorButtoneaMaintenanceMaintenanceID)
        AddHandler Me.textMaintenanceID.EditorButtonClick, AddressOf Me.CallPrompteaMaintenanceMaintenanceID
        Me.layoutManagerformeaAsset.Controls.Add(Me.textMaintenanceID, 1, 6)
        layoutManagerformeaAsset.SetColumnSpan(Me.textMaintenanceID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textMaintenanceID, 1)
        Me.textMaintenanceID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMaintenanceID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textMaintenanceID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetUserDefined1
        '
        Me.label1AssetUserDefined1.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined1.Name = "label1AssetUserDefined1"
        Me.label1AssetUserDefined1.TabIndex = 1
        Me.label1AssetUserDefined1.Tag = "labelAssetUserDefined1"
        Me.label1AssetUserDefined1.Text = "User Defined1:"
        Me.label1AssetUserDefined1.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined1, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined1.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined1.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined1, 0, 7)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined1, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined1, 1)
        Me.label1AssetUserDefined1.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined1.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined1.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined1
        '
        Me.textAssetUserDefined1.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined1.Name = "textAssetUserDefined1"
        Me.textAssetUserDefined1.Tag = "AssetUserDefined1"
        Me.textAssetUserDefined1.TabIndex = 0
        Me.textAssetUserDefined1.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined1.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined1.ReadOnly = False
        Me.textAssetUserDefined1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetUserDefined1"))
        Me.textAssetUserDefined1.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined1, 1, 7)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined1, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined1, 1)
        Me.textAssetUserDefined1.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined1.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetUserDefined1.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetUserDefined3
        '
        Me.label1AssetUserDefined3.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined3.Name = "label1AssetUserDefined3"
        Me.label1AssetUserDefined3.TabIndex = 1
        Me.label1AssetUserDefined3.Tag = "labelAssetUserDefined3"
        Me.label1AssetUserDefined3.Text = "Asset User Defined3:"
        Me.label1AssetUserDefined3.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined3, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined3.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined3.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined3, 0, 8)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined3, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined3, 1)
        Me.label1AssetUserDefined3.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined3.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined3.Size = New System.Drawing.Size(144, 23)
        '
        'textAssetUserDefined3
        '
        Me.textAssetUserDefined3.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined3.Name = "textAssetUserDefined3"
        Me.textAssetUserDefined3.Tag = "AssetUserDefined3"
        Me.textAssetUserDefined3.TabIndex = 0
        Me.textAssetUserDefined3.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined3.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined3.ReadOnly = False
        Me.textAssetUserDefined3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetUserDefined3"))
        Me.textAssetUserDefined3.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined3, 1, 8)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined3, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined3, 1)
        Me.textAssetUserDefined3.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined3.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetUserDefined3.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetUserDefined2
        '
        Me.label1AssetUserDefined2.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined2.Name = "label1AssetUserDefined2"
        Me.label1AssetUserDefined2.TabIndex = 1
        Me.label1AssetUserDefined2.Tag = "labelAssetUserDefined2"
        Me.label1AssetUserDefined2.Text = "User Defined2:"
        Me.label1AssetUserDefined2.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined2, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined2.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined2.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined2, 0, 9)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined2, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined2, 1)
        Me.label1AssetUserDefined2.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined2.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined2.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined2
        '
        Me.textAssetUserDefined2.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined2.Name = "textAssetUserDefined2"
        Me.textAssetUserDefined2.Tag = "AssetUserDefined2"
        Me.textAssetUserDefined2.TabIndex = 0
        Me.textAssetUserDefined2.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined2.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined2.ReadOnly = False
        Me.textAssetUserDefined2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetUserDefined2"))
        Me.textAssetUserDefined2.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined2, 1, 9)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined2, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined2, 1)
        Me.textAssetUserDefined2.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined2.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetUserDefined2.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetUserDefined4
        '
        Me.label1AssetUserDefined4.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined4.Name = "label1AssetUserDefined4"
        Me.label1AssetUserDefined4.TabIndex = 1
        Me.label1AssetUserDefined4.Tag = "labelAssetUserDefined4"
        Me.label1AssetUserDefined4.Text = "User Defined4:"
        Me.label1AssetUserDefined4.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined4, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined4.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined4.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined4, 0, 10)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined4, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined4, 1)
        Me.label1AssetUserDefined4.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined4.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined4.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined4
        '
        Me.textAssetUserDefined4.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined4.Name = "textAssetUserDefined4"
        Me.textAssetUserDefined4.Tag = "AssetUserDefined4"
        Me.textAssetUserDefined4.TabIndex = 0
        Me.textAssetUserDefined4.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined4.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined4.ReadOnly = False
        Me.textAssetUserDefined4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetUserDefined4"))
        Me.textAssetUserDefined4.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined4, 1, 10)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined4, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined4, 1)
        Me.textAssetUserDefined4.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined4.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetUserDefined4.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetUserDefined5
        '
        Me.label1AssetUserDefined5.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined5.Name = "label1AssetUserDefined5"
        Me.label1AssetUserDefined5.TabIndex = 1
        Me.label1AssetUserDefined5.Tag = "labelAssetUserDefined5"
        Me.label1AssetUserDefined5.Text = "User Defined5:"
        Me.label1AssetUserDefined5.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined5, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined5.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined5.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined5, 0, 11)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined5, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined5, 1)
        Me.label1AssetUserDefined5.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined5.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined5.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined5
        '
        Me.textAssetUserDefined5.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined5.Name = "textAssetUserDefined5"
        Me.textAssetUserDefined5.Tag = "AssetUserDefined5"
        Me.textAssetUserDefined5.TabIndex = 0
        Me.textAssetUserDefined5.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined5.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined5.ReadOnly = False
        Me.textAssetUserDefined5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetUserDefined5"))
        Me.textAssetUserDefined5.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined5, 1, 11)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined5, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined5, 1)
        Me.textAssetUserDefined5.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined5.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetUserDefined5.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetUserDefined6
        '
        Me.label1AssetUserDefined6.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined6.Name = "label1AssetUserDefined6"
        Me.label1AssetUserDefined6.TabIndex = 1
        Me.label1AssetUserDefined6.Tag = "labelAssetUserDefined6"
        Me.label1AssetUserDefined6.Text = "User Defined6:"
        Me.label1AssetUserDefined6.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined6, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined6.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined6.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined6, 0, 12)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined6, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined6, 1)
        Me.label1AssetUserDefined6.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined6.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined6.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined6
        '
        Me.textAssetUserDefined6.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined6.Name = "textAssetUserDefined6"
        Me.textAssetUserDefined6.Tag = "AssetUserDefined6"
        Me.textAssetUserDefined6.TabIndex = 0
        Me.textAssetUserDefined6.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined6.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined6.ReadOnly = False
        Me.textAssetUserDefined6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetUserDefined6"))
        Me.textAssetUserDefined6.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined6, 1, 12)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined6, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined6, 1)
        Me.textAssetUserDefined6.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined6.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetUserDefined6.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetUserDefined7
        '
        Me.label1AssetUserDefined7.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined7.Name = "label1AssetUserDefined7"
        Me.label1AssetUserDefined7.TabIndex = 1
        Me.label1AssetUserDefined7.Tag = "labelAssetUserDefined7"
        Me.label1AssetUserDefined7.Text = "User Defined7:"
        Me.label1AssetUserDefined7.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined7, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined7.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined7.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined7, 0, 13)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined7, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined7, 1)
        Me.label1AssetUserDefined7.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined7.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined7.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined7
        '
        Me.textAssetUserDefined7.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined7.Name = "textAssetUserDefined7"
        Me.textAssetUserDefined7.Tag = "AssetUserDefined7"
        Me.textAssetUserDefined7.TabIndex = 0
        Me.textAssetUserDefined7.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined7.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined7.ReadOnly = False
        Me.textAssetUserDefined7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetUserDefined7.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetUserDefined7.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "AssetUserDefined7"))
        Me.textAssetUserDefined7.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAssetUserDefined7.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined7, 1, 13)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined7, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined7, 1)
        Me.textAssetUserDefined7.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined7.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetUserDefined7.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetUserDefined8
        '
        Me.label1AssetUserDefined8.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined8.Name = "label1AssetUserDefined8"
        Me.label1AssetUserDefined8.TabIndex = 1
        Me.label1AssetUserDefined8.Tag = "labelAssetUserDefined8"
        Me.label1AssetUserDefined8.Text = "User Defined8:"
        Me.label1AssetUserDefined8.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined8, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined8.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined8.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined8, 0, 14)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined8, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined8, 1)
        Me.label1AssetUserDefined8.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined8.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined8.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined8
        '
        Me.textAssetUserDefined8.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined8.Name = "textAssetUserDefined8"
        Me.textAssetUserDefined8.Tag = "AssetUserDefined8"
        Me.textAssetUserDefined8.TabIndex = 0
        Me.textAssetUserDefined8.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined8.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined8.ReadOnly = False
        Me.textAssetUserDefined8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetUserDefined8.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetUserDefined8.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "AssetUserDefined8"))
        Me.textAssetUserDefined8.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAssetUserDefined8.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined8, 1, 14)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined8, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined8, 1)
        Me.textAssetUserDefined8.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined8.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetUserDefined8.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetUserDefined9
        '
        Me.label1AssetUserDefined9.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined9.Name = "label1AssetUserDefined9"
        Me.label1AssetUserDefined9.TabIndex = 1
        Me.label1AssetUserDefined9.Tag = "labelAssetUserDefined9"
        Me.label1AssetUserDefined9.Text = "User Defined9:"
        Me.label1AssetUserDefined9.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined9, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined9.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined9.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined9, 0, 15)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined9, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined9, 1)
        Me.label1AssetUserDefined9.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined9.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined9.Size = New System.Drawing.Size(107, 23)
        '
        'textAssetUserDefined9
        '
        Me.textAssetUserDefined9.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined9.Name = "textAssetUserDefined9"
        Me.textAssetUserDefined9.Tag = "AssetUserDefined9"
        Me.textAssetUserDefined9.TabIndex = 0
        Me.textAssetUserDefined9.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined9.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined9.ReadOnly = False
        Me.textAssetUserDefined9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetUserDefined9.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetUserDefined9.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "AssetUserDefined9"))
        Me.textAssetUserDefined9.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAssetUserDefined9.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined9, 1, 15)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined9, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined9, 1)
        Me.textAssetUserDefined9.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined9.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetUserDefined9.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetUserDefined10
        '
        Me.label1AssetUserDefined10.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined10.Name = "label1AssetUserDefined10"
        Me.label1AssetUserDefined10.TabIndex = 1
        Me.label1AssetUserDefined10.Tag = "labelAssetUserDefined10"
        Me.label1AssetUserDefined10.Text = "User Defined10:"
        Me.label1AssetUserDefined10.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined10, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined10.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined10.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined10, 0, 16)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined10, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined10, 1)
        Me.label1AssetUserDefined10.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined10.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined10.Size = New System.Drawing.Size(115, 23)
        '
        'textAssetUserDefined10
        '
        Me.textAssetUserDefined10.Location = New System.Drawing.Point(0, 0)
        Me.textAssetUserDefined10.Name = "textAssetUserDefined10"
        Me.textAssetUserDefined10.Tag = "AssetUserDefined10"
        Me.textAssetUserDefined10.TabIndex = 0
        Me.textAssetUserDefined10.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetUserDefined10.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetUserDefined10.ReadOnly = False
        Me.textAssetUserDefined10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetUserDefined10.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetUserDefined10.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "AssetUserDefined10"))
        Me.textAssetUserDefined10.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAssetUserDefined10.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetUserDefined10, 1, 16)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetUserDefined10, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetUserDefined10, 1)
        Me.textAssetUserDefined10.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetUserDefined10.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textAssetUserDefined10.Size = New System.Drawing.Size(51, 22)
        '
        'label1AssetUserDefined11
        '
        Me.label1AssetUserDefined11.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined11.Name = "label1AssetUserDefined11"
        Me.label1AssetUserDefined11.TabIndex = 1
        Me.label1AssetUserDefined11.Tag = "labelAssetUserDefined11"
        Me.label1AssetUserDefined11.Text = "Asset User Defined11:"
        Me.label1AssetUserDefined11.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined11, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined11.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined11.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined11, 0, 17)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined11, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined11, 1)
        Me.label1AssetUserDefined11.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined11.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined11.Size = New System.Drawing.Size(152, 23)
        '
        'datePickerAssetUserDefined11
        '
        Me.datePickerAssetUserDefined11.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetUserDefined11.Name = "datePickerAssetUserDefined11"
        Me.datePickerAssetUserDefined11.Tag = "AssetUserDefined11"
        Me.datePickerAssetUserDefined11.TabIndex = 0
        Me.datePickerAssetUserDefined11.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetUserDefined11.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetUserDefined11.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetUserDefined11, 1, 17)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetUserDefined11, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetUserDefined11, 1)
        Me.datePickerAssetUserDefined11.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetUserDefined11.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetUserDefined11.Size = New System.Drawing.Size(100, 22)
        '
        'label1AssetUserDefined12
        '
        Me.label1AssetUserDefined12.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined12.Name = "label1AssetUserDefined12"
        Me.label1AssetUserDefined12.TabIndex = 1
        Me.label1AssetUserDefined12.Tag = "labelAssetUserDefined12"
        Me.label1AssetUserDefined12.Text = "Asset User Defined12:"
        Me.label1AssetUserDefined12.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined12, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined12.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined12.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined12, 0, 18)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined12, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined12, 1)
        Me.label1AssetUserDefined12.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined12.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined12.Size = New System.Drawing.Size(152, 23)
        '
        'datePickerAssetUserDefined12
        '
        Me.datePickerAssetUserDefined12.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetUserDefined12.Name = "datePickerAssetUserDefined12"
        Me.datePickerAssetUserDefined12.Tag = "AssetUserDefined12"
        Me.datePickerAssetUserDefined12.TabIndex = 0
        Me.datePickerAssetUserDefined12.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetUserDefined12.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetUserDefined12.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetUserDefined12, 1, 18)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetUserDefined12, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetUserDefined12, 1)
        Me.datePickerAssetUserDefined12.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetUserDefined12.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetUserDefined12.Size = New System.Drawing.Size(100, 22)
        '
        'label1AssetUserDefined13
        '
        Me.label1AssetUserDefined13.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined13.Name = "label1AssetUserDefined13"
        Me.label1AssetUserDefined13.TabIndex = 1
        Me.label1AssetUserDefined13.Tag = "labelAssetUserDefined13"
        Me.label1AssetUserDefined13.Text = "Asset User Defined13:"
        Me.label1AssetUserDefined13.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined13, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined13.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined13.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined13, 0, 19)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined13, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined13, 1)
        Me.label1AssetUserDefined13.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined13.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined13.Size = New System.Drawing.Size(152, 23)
        '
        'datePickerAssetUserDefined13
        '
        Me.datePickerAssetUserDefined13.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetUserDefined13.Name = "datePickerAssetUserDefined13"
        Me.datePickerAssetUserDefined13.Tag = "AssetUserDefined13"
        Me.datePickerAssetUserDefined13.TabIndex = 0
        Me.datePickerAssetUserDefined13.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetUserDefined13.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetUserDefined13.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetUserDefined13, 1, 19)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetUserDefined13, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetUserDefined13, 1)
        Me.datePickerAssetUserDefined13.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetUserDefined13.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetUserDefined13.Size = New System.Drawing.Size(100, 22)
        '
        'label1AssetUserDefined14
        '
        Me.label1AssetUserDefined14.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined14.Name = "label1AssetUserDefined14"
        Me.label1AssetUserDefined14.TabIndex = 1
        Me.label1AssetUserDefined14.Tag = "labelAssetUserDefined14"
        Me.label1AssetUserDefined14.Text = "Asset User Defined14:"
        Me.label1AssetUserDefined14.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined14, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined14.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined14.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined14, 0, 20)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined14, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined14, 1)
        Me.label1AssetUserDefined14.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined14.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined14.Size = New System.Drawing.Size(152, 23)
        '
        'datePickerAssetUserDefined14
        '
        Me.datePickerAssetUserDefined14.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetUserDefined14.Name = "datePickerAssetUserDefined14"
        Me.datePickerAssetUserDefined14.Tag = "AssetUserDefined14"
        Me.datePickerAssetUserDefined14.TabIndex = 0
        Me.datePickerAssetUserDefined14.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetUserDefined14.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetUserDefined14.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetUserDefined14, 1, 20)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetUserDefined14, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetUserDefined14, 1)
        Me.datePickerAssetUserDefined14.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetUserDefined14.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetUserDefined14.Size = New System.Drawing.Size(100, 22)
        '
        'label1AssetUserDefined15
        '
        Me.label1AssetUserDefined15.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetUserDefined15.Name = "label1AssetUserDefined15"
        Me.label1AssetUserDefined15.TabIndex = 1
        Me.label1AssetUserDefined15.Tag = "labelAssetUserDefined15"
        Me.label1AssetUserDefined15.Text = "Asset User Defined15:"
        Me.label1AssetUserDefined15.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetUserDefined15, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetUserDefined15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetUserDefined15.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetUserDefined15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetUserDefined15.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetUserDefined15, 0, 21)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetUserDefined15, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetUserDefined15, 1)
        Me.label1AssetUserDefined15.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetUserDefined15.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetUserDefined15.Size = New System.Drawing.Size(152, 23)
        '
        'datePickerAssetUserDefined15
        '
        Me.datePickerAssetUserDefined15.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetUserDefined15.Name = "datePickerAssetUserDefined15"
        Me.datePickerAssetUserDefined15.Tag = "AssetUserDefined15"
        Me.datePickerAssetUserDefined15.TabIndex = 0
        Me.datePickerAssetUserDefined15.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetUserDefined15.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetUserDefined15.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetUserDefined15, 1, 21)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetUserDefined15, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetUserDefined15, 1)
        Me.datePickerAssetUserDefined15.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetUserDefined15.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetUserDefined15.Size = New System.Drawing.Size(100, 22)
        '
        'label1AssetTypeID
        '
        Me.label1AssetTypeID.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetTypeID.Name = "label1AssetTypeID"
        Me.label1AssetTypeID.TabIndex = 1
        Me.label1AssetTypeID.Tag = "labelAssetTypeID"
        Me.label1AssetTypeID.Text = "Asset Type ID:"
        Me.label1AssetTypeID.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetTypeID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetTypeID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetTypeID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetTypeID, 0, 22)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetTypeID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetTypeID, 1)
        Me.label1AssetTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetTypeID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetTypeID.Size = New System.Drawing.Size(105, 23)
        '
        'textAssetTypeID
        '
        Me.textAssetTypeID.Location = New System.Drawing.Point(0, 0)
        Me.textAssetTypeID.Name = "textAssetTypeID"
        Me.textAssetTypeID.Tag = "AssetTypeID"
        Me.textAssetTypeID.TabIndex = 0
        Me.textAssetTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetTypeID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetTypeID.ReadOnly = False
        Me.textAssetTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAssetTypeID.Enter, AddressOf Me.numericEditor_Enter
        Me.textAssetTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAsset, "AssetTypeID"))
        Me.textAssetTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textAssetTypeID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textAssetTypeID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textAssetTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Dim editorButtoneaAssetTypeAssetTypeID As New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtoneaAssetTypeAssetTypeID.Key = "editorButtoneaAssetTypeAssetTypeID"
        editorButtoneaAssetTypeAssetTypeID.Tag = "editorButtoneaAssetTypeAssetTypeID"
        editorButtoneaAssetTypeAssetTypeID.Text = "..."
        Me.textAssetTypeID.ButtonsRight.Add(editorButtoneaAssetTypeAssetTypeID)
        AddHandler Me.textAssetTypeID.EditorButtonClick, AddressOf Me.CallPrompteaAssetTypeAssetTypeID
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetTypeID, 1, 22)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetTypeID, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetTypeID, 1)
        Me.textAssetTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetTypeID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAssetTypeID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetNo
        '
        Me.label1AssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetNo.Name = "label1AssetNo"
        Me.label1AssetNo.TabIndex = 1
        Me.label1AssetNo.Tag = "labelAssetNo"
        Me.label1AssetNo.Text = "Asset No:"
        Me.label1AssetNo.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetNo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetNo, 0, 23)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetNo, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetNo, 1)
        Me.label1AssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetNo.Size = New System.Drawing.Size(73, 23)
        '
        'textAssetNo
        '
        Me.textAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textAssetNo.Name = "textAssetNo"
        Me.textAssetNo.Tag = "AssetNo"
        Me.textAssetNo.TabIndex = 0
        Me.textAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetNo.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetNo.ReadOnly = False
        Me.textAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAsset, "AssetNo"))
        Me.textAssetNo.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textAssetNo, 1, 23)
        layoutManagerformeaAsset.SetColumnSpan(Me.textAssetNo, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.textAssetNo, 1)
        Me.textAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textAssetNo.Size = New System.Drawing.Size(366, 22)
        '
        'label1AssetIsDisposed
        '
        Me.label1AssetIsDisposed.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetIsDisposed.Name = "label1AssetIsDisposed"
        Me.label1AssetIsDisposed.TabIndex = 1
        Me.label1AssetIsDisposed.Tag = "labelAssetIsDisposed"
        Me.label1AssetIsDisposed.Text = "Asset Is Disposed:"
        Me.label1AssetIsDisposed.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetIsDisposed, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetIsDisposed.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetIsDisposed.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetIsDisposed.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetIsDisposed.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetIsDisposed, 0, 24)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetIsDisposed, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetIsDisposed, 1)
        Me.label1AssetIsDisposed.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetIsDisposed.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetIsDisposed.Size = New System.Drawing.Size(129, 23)
        '
        'checkAssetIsDisposed
        '
        Me.checkAssetIsDisposed.Location = New System.Drawing.Point(0, 0)
        Me.checkAssetIsDisposed.Name = "checkAssetIsDisposed"
        Me.checkAssetIsDisposed.Tag = "AssetIsDisposed"
        Me.checkAssetIsDisposed.TabIndex = 0
        Me.checkAssetIsDisposed.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkAssetIsDisposed.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.checkAssetIsDisposed.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.checkAssetIsDisposed, 1, 24)
        layoutManagerformeaAsset.SetColumnSpan(Me.checkAssetIsDisposed, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.checkAssetIsDisposed, 1)
        Me.checkAssetIsDisposed.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkAssetIsDisposed.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkAssetIsDisposed.Size = New System.Drawing.Size(13, 13)
        '
        'label1AssetPictureBlob
        '
        Me.label1AssetPictureBlob.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetPictureBlob.Name = "label1AssetPictureBlob"
        Me.label1AssetPictureBlob.TabIndex = 1
        Me.label1AssetPictureBlob.Tag = "labelAssetPicture"
        Me.label1AssetPictureBlob.Text = "Asset Picture:"
        Me.label1AssetPictureBlob.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetPictureBlob, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetPictureBlob.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetPictureBlob.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetPictureBlob.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetPictureBlob.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetPictureBlob, 0, 25)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetPictureBlob, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetPictureBlob, 1)
        Me.label1AssetPictureBlob.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetPictureBlob.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetPictureBlob.Size = New System.Drawing.Size(100, 23)
        '
        'labelAssetPicture
        '
        Me.labelAssetPicture.Location = New System.Drawing.Point(0, 0)
        Me.labelAssetPicture.Name = "labelAssetPicture"
        Me.labelAssetPicture.Tag = "AssetPicture"
        Me.labelAssetPicture.TabIndex = 0
        Me.labelAssetPicture.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labelAssetPicture.BackColor = System.Drawing.SystemColors.ControlLight
        Me.labelAssetPicture.Text = "Byte[] Array"
        Me.layoutManagerformeaAsset.Controls.Add(Me.labelAssetPicture, 1, 25)
        layoutManagerformeaAsset.SetColumnSpan(Me.labelAssetPicture, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.labelAssetPicture, 1)
        Me.labelAssetPicture.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.labelAssetPicture.MinimumSize = New System.Drawing.Size(156, 22)
        Me.labelAssetPicture.Size = New System.Drawing.Size(156, 22)
        '
        'label1AssetIsMaintained
        '
        Me.label1AssetIsMaintained.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetIsMaintained.Name = "label1AssetIsMaintained"
        Me.label1AssetIsMaintained.TabIndex = 1
        Me.label1AssetIsMaintained.Tag = "labelAssetIsMaintained"
        Me.label1AssetIsMaintained.Text = "Asset Is Maintained:"
        Me.label1AssetIsMaintained.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetIsMaintained, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetIsMaintained.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetIsMaintained.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetIsMaintained.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetIsMaintained.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetIsMaintained, 0, 26)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetIsMaintained, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetIsMaintained, 1)
        Me.label1AssetIsMaintained.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetIsMaintained.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetIsMaintained.Size = New System.Drawing.Size(142, 23)
        '
        'checkAssetIsMaintained
        '
        Me.checkAssetIsMaintained.Location = New System.Drawing.Point(0, 0)
        Me.checkAssetIsMaintained.Name = "checkAssetIsMaintained"
        Me.checkAssetIsMaintained.Tag = "AssetIsMaintained"
        Me.checkAssetIsMaintained.TabIndex = 0
        Me.checkAssetIsMaintained.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkAssetIsMaintained.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.checkAssetIsMaintained.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.checkAssetIsMaintained, 1, 26)
        layoutManagerformeaAsset.SetColumnSpan(Me.checkAssetIsMaintained, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.checkAssetIsMaintained, 1)
        Me.checkAssetIsMaintained.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkAssetIsMaintained.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkAssetIsMaintained.Size = New System.Drawing.Size(13, 13)
        '
        'label1AssetDueBackDate
        '
        Me.label1AssetDueBackDate.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetDueBackDate.Name = "label1AssetDueBackDate"
        Me.label1AssetDueBackDate.TabIndex = 1
        Me.label1AssetDueBackDate.Tag = "labelAssetDueBackDate"
        Me.label1AssetDueBackDate.Text = "Asset Due Back Date:"
        Me.label1AssetDueBackDate.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetDueBackDate, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetDueBackDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetDueBackDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetDueBackDate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetDueBackDate.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetDueBackDate, 0, 27)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetDueBackDate, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetDueBackDate, 1)
        Me.label1AssetDueBackDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetDueBackDate.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetDueBackDate.Size = New System.Drawing.Size(147, 23)
        '
        'datePickerAssetDueBackDate
        '
        Me.datePickerAssetDueBackDate.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetDueBackDate.Name = "datePickerAssetDueBackDate"
        Me.datePickerAssetDueBackDate.Tag = "AssetDueBackDate"
        Me.datePickerAssetDueBackDate.TabIndex = 0
        Me.datePickerAssetDueBackDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetDueBackDate.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetDueBackDate.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetDueBackDate, 1, 27)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetDueBackDate, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetDueBackDate, 1)
        Me.datePickerAssetDueBackDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetDueBackDate.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetDueBackDate.Size = New System.Drawing.Size(100, 22)
        '
        'label1AssetIsCheckedOut
        '
        Me.label1AssetIsCheckedOut.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetIsCheckedOut.Name = "label1AssetIsCheckedOut"
        Me.label1AssetIsCheckedOut.TabIndex = 1
        Me.label1AssetIsCheckedOut.Tag = "labelAssetIsCheckedOut"
        Me.label1AssetIsCheckedOut.Text = "Asset Is Checked Out:"
        Me.label1AssetIsCheckedOut.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetIsCheckedOut, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetIsCheckedOut.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetIsCheckedOut.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetIsCheckedOut.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetIsCheckedOut.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetIsCheckedOut, 0, 28)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetIsCheckedOut, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetIsCheckedOut, 1)
        Me.label1AssetIsCheckedOut.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetIsCheckedOut.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetIsCheckedOut.Size = New System.Drawing.Size(151, 23)
        '
        'checkAssetIsCheckedOut
        '
        Me.checkAssetIsCheckedOut.Location = New System.Drawing.Point(0, 0)
        Me.checkAssetIsCheckedOut.Name = "checkAssetIsCheckedOut"
        Me.checkAssetIsCheckedOut.Tag = "AssetIsCheckedOut"
        Me.checkAssetIsCheckedOut.TabIndex = 0
        Me.checkAssetIsCheckedOut.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkAssetIsCheckedOut.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.checkAssetIsCheckedOut.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.checkAssetIsCheckedOut, 1, 28)
        layoutManagerformeaAsset.SetColumnSpan(Me.checkAssetIsCheckedOut, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.checkAssetIsCheckedOut, 1)
        Me.checkAssetIsCheckedOut.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkAssetIsCheckedOut.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkAssetIsCheckedOut.Size = New System.Drawing.Size(13, 13)
        '
        'label1AssetNextMaintenance
        '
        Me.label1AssetNextMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetNextMaintenance.Name = "label1AssetNextMaintenance"
        Me.label1AssetNextMaintenance.TabIndex = 1
        Me.label1AssetNextMaintenance.Tag = "labelAssetNextMaintenance"
        Me.label1AssetNextMaintenance.Text = "Asset Next Maintenance:"
        Me.label1AssetNextMaintenance.StyleSetName = "FieldUltraLabel"
        CType(Me.label1AssetNextMaintenance, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.label1AssetNextMaintenance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AssetNextMaintenance.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetNextMaintenance.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetNextMaintenance.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1AssetNextMaintenance, 0, 29)
        layoutManagerformeaAsset.SetColumnSpan(Me.label1AssetNextMaintenance, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.label1AssetNextMaintenance, 1)
        Me.label1AssetNextMaintenance.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetNextMaintenance.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetNextMaintenance.Size = New System.Drawing.Size(169, 23)
        '
        'datePickerAssetNextMaintenance
        '
        Me.datePickerAssetNextMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.datePickerAssetNextMaintenance.Name = "datePickerAssetNextMaintenance"
        Me.datePickerAssetNextMaintenance.Tag = "AssetNextMaintenance"
        Me.datePickerAssetNextMaintenance.TabIndex = 0
        Me.datePickerAssetNextMaintenance.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerAssetNextMaintenance.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.datePickerAssetNextMaintenance.Enabled = True
        Me.layoutManagerformeaAsset.Controls.Add(Me.datePickerAssetNextMaintenance, 1, 29)
        layoutManagerformeaAsset.SetColumnSpan(Me.datePickerAssetNextMaintenance, 1)
        layoutManagerformeaAsset.SetRowSpan(Me.datePickerAssetNextMaintenance, 1)
        Me.datePickerAssetNextMaintenance.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerAssetNextMaintenance.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerAssetNextMaintenance.Size = New System.Drawing.Size(100, 22)
        '
        'eaAssetFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaAsset)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaAsset
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaAssetFormUserControl"
        Me.Text = "eaAsset"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaAssetFormUserControl_Load
        Me.layoutManagerformeaAsset.ResumeLayout(False)
        Me.layoutManagerformeaAsset.PerformLayout()
        CType(Me.bindingSourceeaAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textLocationID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetSerialNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textConditionID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetAdditionalInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMaintenanceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetUserDefined10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaAssetDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
