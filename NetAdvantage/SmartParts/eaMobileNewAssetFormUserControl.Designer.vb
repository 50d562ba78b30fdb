Namespace SmartParts
Partial Class eaMobileNewAssetFormUserControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents contextMenu1 As ContextMenu
    Private WithEvents SetNullItem As MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaMobileNewAsset As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaMobileNewAsset As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1NewAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1NewAssetTypeCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetTypeCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1NewAssetSiteBarcode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetSiteBarcode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1NewAssetLocationCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetLocationCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1NewAssetDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1NewAssetSerialNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetSerialNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1NewAssetDepartmentCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textNewAssetDepartmentCode As Infragistics.Win.UltraWinEditors.UltraTextEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ResourceManager1 As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileNewAssetFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMobileNewAsset = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMobileNewAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMobileNewAsset = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileNewAsset.SuspendLayout()
        Me.layoutManagerformeaMobileNewAsset.AutoSize = True
        Me.layoutManagerformeaMobileNewAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMobileNewAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileNewAsset.AutoScroll = False
        Me.layoutManagerformeaMobileNewAsset.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileNewAsset.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMobileNewAsset.ColumnCount = 2
        Me.layoutManagerformeaMobileNewAsset.RowCount = 8
        Me.layoutManagerformeaMobileNewAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileNewAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileNewAsset.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1NewAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1NewAssetTypeCode = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetTypeCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1NewAssetSiteBarcode = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetSiteBarcode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1NewAssetLocationCode = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetLocationCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1NewAssetDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1NewAssetSerialNo = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetSerialNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1NewAssetDepartmentCode = New Infragistics.Win.Misc.UltraLabel
        Me.textNewAssetDepartmentCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.textNewAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textNewAssetTypeCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textNewAssetSiteBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textNewAssetLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textNewAssetDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textNewAssetSerialNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textNewAssetDepartmentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMobileNewAssetDataSet1 = New ZenlaRix.eaMobileNewAssetDataSet
        CType(Me.dseaMobileNewAssetDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaMobileNewAssetDataSet1
        '
        Me.dseaMobileNewAssetDataSet1.DataSetName = "dseaMobileNewAsset"
        Me.dseaMobileNewAssetDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaMobileNewAsset
        '
        Me.bindingSourceeaMobileNewAsset.DataSource = Me.dseaMobileNewAssetDataSet1
        Me.bindingSourceeaMobileNewAsset.DataMember = "eaMobileNewAsset"
        CType(Me.bindingSourceeaMobileNewAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1NewAssetNo
        '
        Me.label1NewAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetNo.Name = "label1NewAssetNo"
        Me.label1NewAssetNo.TabIndex = 1
        Me.label1NewAssetNo.Tag = "labelNewAssetNo"
        Me.label1NewAssetNo.Text = "New Asset No:"
        Me.label1NewAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetNo.AutoSize = True
        Me.label1NewAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetNo, 0, 0)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetNo, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetNo, 1)
        Me.label1NewAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetNo.Size = New System.Drawing.Size(105, 23)
        '
        'textNewAssetNo
        '
        Me.textNewAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetNo.Name = "textNewAssetNo"
        Me.textNewAssetNo.Tag = "NewAssetNo"
        Me.textNewAssetNo.TabIndex = 0
        Me.textNewAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetNo.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetNo.ReadOnly = False
        Me.textNewAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetNo"))
        Me.textNewAssetNo.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetNo, 1, 0)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetNo, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetNo, 1)
        Me.textNewAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetNo.Size = New System.Drawing.Size(366, 22)
        '
        'label1NewAssetTypeCode
        '
        Me.label1NewAssetTypeCode.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetTypeCode.Name = "label1NewAssetTypeCode"
        Me.label1NewAssetTypeCode.TabIndex = 1
        Me.label1NewAssetTypeCode.Tag = "labelNewAssetTypeCode"
        Me.label1NewAssetTypeCode.Text = "New Asset Type Code:"
        Me.label1NewAssetTypeCode.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetTypeCode.AutoSize = True
        Me.label1NewAssetTypeCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetTypeCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetTypeCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetTypeCode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetTypeCode, 0, 1)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetTypeCode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetTypeCode, 1)
        Me.label1NewAssetTypeCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetTypeCode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetTypeCode.Size = New System.Drawing.Size(152, 23)
        '
        'textNewAssetTypeCode
        '
        Me.textNewAssetTypeCode.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetTypeCode.Name = "textNewAssetTypeCode"
        Me.textNewAssetTypeCode.Tag = "NewAssetTypeCode"
        Me.textNewAssetTypeCode.TabIndex = 0
        Me.textNewAssetTypeCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetTypeCode.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetTypeCode.ReadOnly = False
        Me.textNewAssetTypeCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetTypeCode"))
        Me.textNewAssetTypeCode.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetTypeCode, 1, 1)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetTypeCode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetTypeCode, 1)
        Me.textNewAssetTypeCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetTypeCode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetTypeCode.Size = New System.Drawing.Size(366, 22)
        '
        'label1NewAssetSiteBarcode
        '
        Me.label1NewAssetSiteBarcode.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetSiteBarcode.Name = "label1NewAssetSiteBarcode"
        Me.label1NewAssetSiteBarcode.TabIndex = 1
        Me.label1NewAssetSiteBarcode.Tag = "labelNewAssetSiteBarcode"
        Me.label1NewAssetSiteBarcode.Text = "New Asset Site Barcode:"
        Me.label1NewAssetSiteBarcode.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetSiteBarcode.AutoSize = True
        Me.label1NewAssetSiteBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetSiteBarcode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetSiteBarcode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetSiteBarcode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetSiteBarcode, 0, 2)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetSiteBarcode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetSiteBarcode, 1)
        Me.label1NewAssetSiteBarcode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetSiteBarcode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetSiteBarcode.Size = New System.Drawing.Size(166, 23)
        '
        'textNewAssetSiteBarcode
        '
        Me.textNewAssetSiteBarcode.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetSiteBarcode.Name = "textNewAssetSiteBarcode"
        Me.textNewAssetSiteBarcode.Tag = "NewAssetSiteBarcode"
        Me.textNewAssetSiteBarcode.TabIndex = 0
        Me.textNewAssetSiteBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetSiteBarcode.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetSiteBarcode.ReadOnly = False
        Me.textNewAssetSiteBarcode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetSiteBarcode"))
        Me.textNewAssetSiteBarcode.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetSiteBarcode, 1, 2)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetSiteBarcode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetSiteBarcode, 1)
        Me.textNewAssetSiteBarcode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetSiteBarcode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetSiteBarcode.Size = New System.Drawing.Size(366, 22)
        '
        'label1NewAssetLocationCode
        '
        Me.label1NewAssetLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetLocationCode.Name = "label1NewAssetLocationCode"
        Me.label1NewAssetLocationCode.TabIndex = 1
        Me.label1NewAssetLocationCode.Tag = "labelNewAssetLocationCode"
        Me.label1NewAssetLocationCode.Text = "New Asset Location Code:"
        Me.label1NewAssetLocationCode.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetLocationCode.AutoSize = True
        Me.label1NewAssetLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetLocationCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetLocationCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetLocationCode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetLocationCode, 0, 3)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetLocationCode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetLocationCode, 1)
        Me.label1NewAssetLocationCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetLocationCode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetLocationCode.Size = New System.Drawing.Size(175, 23)
        '
        'textNewAssetLocationCode
        '
        Me.textNewAssetLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetLocationCode.Name = "textNewAssetLocationCode"
        Me.textNewAssetLocationCode.Tag = "NewAssetLocationCode"
        Me.textNewAssetLocationCode.TabIndex = 0
        Me.textNewAssetLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetLocationCode.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetLocationCode.ReadOnly = False
        Me.textNewAssetLocationCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetLocationCode"))
        Me.textNewAssetLocationCode.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetLocationCode, 1, 3)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetLocationCode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetLocationCode, 1)
        Me.textNewAssetLocationCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetLocationCode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetLocationCode.Size = New System.Drawing.Size(366, 22)
        '
        'label1NewAssetDescription
        '
        Me.label1NewAssetDescription.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetDescription.Name = "label1NewAssetDescription"
        Me.label1NewAssetDescription.TabIndex = 1
        Me.label1NewAssetDescription.Tag = "labelNewAssetDescription"
        Me.label1NewAssetDescription.Text = "New Asset Description:"
        Me.label1NewAssetDescription.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetDescription.AutoSize = True
        Me.label1NewAssetDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetDescription.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetDescription, 0, 4)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetDescription, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetDescription, 1)
        Me.label1NewAssetDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetDescription.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetDescription.Size = New System.Drawing.Size(159, 23)
        '
        'textNewAssetDescription
        '
        Me.textNewAssetDescription.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetDescription.Name = "textNewAssetDescription"
        Me.textNewAssetDescription.Tag = "NewAssetDescription"
        Me.textNewAssetDescription.TabIndex = 0
        Me.textNewAssetDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetDescription.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetDescription.ReadOnly = False
        Me.textNewAssetDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetDescription"))
        Me.textNewAssetDescription.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetDescription, 1, 4)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetDescription, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetDescription, 1)
        Me.textNewAssetDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetDescription.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetDescription.Size = New System.Drawing.Size(366, 22)
        '
        'label1NewAssetSerialNo
        '
        Me.label1NewAssetSerialNo.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetSerialNo.Name = "label1NewAssetSerialNo"
        Me.label1NewAssetSerialNo.TabIndex = 1
        Me.label1NewAssetSerialNo.Tag = "labelNewAssetSerialNo"
        Me.label1NewAssetSerialNo.Text = "New Asset Serial No:"
        Me.label1NewAssetSerialNo.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetSerialNo.AutoSize = True
        Me.label1NewAssetSerialNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetSerialNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetSerialNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetSerialNo, 0, 5)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetSerialNo, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetSerialNo, 1)
        Me.label1NewAssetSerialNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetSerialNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetSerialNo.Size = New System.Drawing.Size(144, 23)
        '
        'textNewAssetSerialNo
        '
        Me.textNewAssetSerialNo.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetSerialNo.Name = "textNewAssetSerialNo"
        Me.textNewAssetSerialNo.Tag = "NewAssetSerialNo"
        Me.textNewAssetSerialNo.TabIndex = 0
        Me.textNewAssetSerialNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetSerialNo.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetSerialNo.ReadOnly = False
        Me.textNewAssetSerialNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetSerialNo"))
        Me.textNewAssetSerialNo.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetSerialNo, 1, 5)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetSerialNo, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetSerialNo, 1)
        Me.textNewAssetSerialNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetSerialNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetSerialNo.Size = New System.Drawing.Size(366, 22)
        '
        'label1NewAssetDepartmentCode
        '
        Me.label1NewAssetDepartmentCode.Location = New System.Drawing.Point(0, 0)
        Me.label1NewAssetDepartmentCode.Name = "label1NewAssetDepartmentCode"
        Me.label1NewAssetDepartmentCode.TabIndex = 1
        Me.label1NewAssetDepartmentCode.Tag = "labelNewAssetDepartmentCode"
        Me.label1NewAssetDepartmentCode.Text = "New Asset Department Code:"
        Me.label1NewAssetDepartmentCode.StyleSetName = "FieldUltraLabel"
        Me.label1NewAssetDepartmentCode.AutoSize = True
        Me.label1NewAssetDepartmentCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1NewAssetDepartmentCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1NewAssetDepartmentCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1NewAssetDepartmentCode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.label1NewAssetDepartmentCode, 0, 6)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.label1NewAssetDepartmentCode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.label1NewAssetDepartmentCode, 1)
        Me.label1NewAssetDepartmentCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1NewAssetDepartmentCode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1NewAssetDepartmentCode.Size = New System.Drawing.Size(197, 23)
        '
        'textNewAssetDepartmentCode
        '
        Me.textNewAssetDepartmentCode.Location = New System.Drawing.Point(0, 0)
        Me.textNewAssetDepartmentCode.Name = "textNewAssetDepartmentCode"
        Me.textNewAssetDepartmentCode.Tag = "NewAssetDepartmentCode"
        Me.textNewAssetDepartmentCode.TabIndex = 0
        Me.textNewAssetDepartmentCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textNewAssetDepartmentCode.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textNewAssetDepartmentCode.ReadOnly = False
        Me.textNewAssetDepartmentCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAsset, "NewAssetDepartmentCode"))
        Me.textNewAssetDepartmentCode.MaxLength = 50
        Me.layoutManagerformeaMobileNewAsset.Controls.Add(Me.textNewAssetDepartmentCode, 1, 6)
        Me.layoutManagerformeaMobileNewAsset.SetColumnSpan(Me.textNewAssetDepartmentCode, 1)
        Me.layoutManagerformeaMobileNewAsset.SetRowSpan(Me.textNewAssetDepartmentCode, 1)
        Me.textNewAssetDepartmentCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textNewAssetDepartmentCode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textNewAssetDepartmentCode.Size = New System.Drawing.Size(366, 22)
        '
        'eaMobileNewAssetFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaMobileNewAsset)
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
        Me.errorProvider1.DataSource = Me.bindingSourceeaMobileNewAsset
        '
        'errorProviderValidator1
        '
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        '
        'eaMobileNewAssetFormUserControl
        '
        Me.Name = "eaMobileNewAssetFormUserControl"
        Me.Text = "eaMobileNewAsset"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaMobileNewAssetFormUserControl_Load
        Me.layoutManagerformeaMobileNewAsset.ResumeLayout(False)
        Me.layoutManagerformeaMobileNewAsset.PerformLayout()
        CType(Me.bindingSourceeaMobileNewAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetTypeCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetSiteBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetSerialNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textNewAssetDepartmentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMobileNewAssetDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
