Namespace SmartParts
Partial Class eaAssetCategoryFormUserControl
	Inherits System.Windows.Forms.UserControl


	Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
	Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
	Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
	Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
	Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
	Private bindingSourceeaAssetCategory As System.Windows.Forms.BindingSource
	Protected layoutManagerformeaAssetCategory As System.Windows.Forms.TableLayoutPanel

	'UserControl overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not(components Is Nothing) Then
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
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetCategoryFormUserControl))
		Me.contextMenu1 = New System.Windows.Forms.ContextMenu
		Me.SetNullItem = New System.Windows.Forms.MenuItem
		Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
		Me.bindingSourceeaAssetCategory = New System.Windows.Forms.BindingSource(Me.components)
		CType(Me.bindingSourceeaAssetCategory, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.layoutManagerformeaAssetCategory = New System.Windows.Forms.TableLayoutPanel
		Me.layoutManagerformeaAssetCategory.SuspendLayout()
		Me.layoutManagerformeaAssetCategory.AutoSize = True
		Me.layoutManagerformeaAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
		Me.layoutManagerformeaAssetCategory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.layoutManagerformeaAssetCategory.AutoScroll = False
		Me.layoutManagerformeaAssetCategory.Location = New System.Drawing.Point(0, 0)
		Me.layoutManagerformeaAssetCategory.Size = New System.Drawing.Size(0, 0)
		Me.layoutManagerformeaAssetCategory.ColumnCount = 2
		Me.layoutManagerformeaAssetCategory.RowCount = 3
		Me.layoutManagerformeaAssetCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.layoutManagerformeaAssetCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.layoutManagerformeaAssetCategory.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAssetCategory.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaAssetCategory.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.label1AssetCategoryDescription = New Infragistics.Win.Misc.UltraLabel
		Me.textAssetCategoryDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.label1AssetCategoryIsActive = New Infragistics.Win.Misc.UltraLabel
		Me.checkAssetCategoryIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		CType(Me.textAssetCategoryDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.dseaAssetCategoryDataSet1 = New ZenlaRix.eaAssetCategoryDataSet
		CType(Me.dseaAssetCategoryDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'dseaAssetCategoryDataSet1
		'
		Me.dseaAssetCategoryDataSet1.DataSetName = "dseaAssetCategory"
		Me.dseaAssetCategoryDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
		'
		'bindingSourceeaAssetCategory
		'
		Me.bindingSourceeaAssetCategory.DataSource = Me.dseaAssetCategoryDataSet1
		Me.bindingSourceeaAssetCategory.DataMember = "eaAssetCategory"
		CType(Me.bindingSourceeaAssetCategory, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'label1AssetCategoryDescription
		'
		Me.label1AssetCategoryDescription.Location = New System.Drawing.Point(0, 0)
		Me.label1AssetCategoryDescription.Name = "label1AssetCategoryDescription"
		Me.label1AssetCategoryDescription.TabIndex = 1
		Me.label1AssetCategoryDescription.Tag = "labelAssetCategoryDescription"
		Me.label1AssetCategoryDescription.Text = "Asset Category Description:"
		Me.label1AssetCategoryDescription.StyleSetName = "FieldUltraLabel"
		Me.label1AssetCategoryDescription.AutoSize = true
		Me.label1AssetCategoryDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.label1AssetCategoryDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1AssetCategoryDescription.Appearance.ForeColor = System.Drawing.Color.Black
		Me.label1AssetCategoryDescription.BackColor = System.Drawing.Color.Transparent
		Me.layoutManagerformeaAssetCategory.Controls.Add(Me.label1AssetCategoryDescription, 0, 0)
		Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.label1AssetCategoryDescription, 1)
		Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.label1AssetCategoryDescription, 1)
		Me.label1AssetCategoryDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1AssetCategoryDescription.MinimumSize = New System.Drawing.Size(0, 0)
		Me.label1AssetCategoryDescription.Size = New System.Drawing.Size(187, 23)
		'
		'textAssetCategoryDescription
		'
		Me.textAssetCategoryDescription.Location = New System.Drawing.Point(0, 0)
		Me.textAssetCategoryDescription.Name = "textAssetCategoryDescription"
		Me.textAssetCategoryDescription.Tag = "AssetCategoryDescription"
		Me.textAssetCategoryDescription.TabIndex = 0
		Me.textAssetCategoryDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
		AddHandler Me.textAssetCategoryDescription.MouseEnter, AddressOf Me.mouseEnter_Text
		Me.textAssetCategoryDescription.ReadOnly = false
		Me.textAssetCategoryDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAssetCategory, "AssetCategoryDescription"))
		Me.textAssetCategoryDescription.MaxLength = 50
		Me.layoutManagerformeaAssetCategory.Controls.Add(Me.textAssetCategoryDescription, 1, 0)
		Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.textAssetCategoryDescription, 1)
		Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.textAssetCategoryDescription, 1)
		Me.textAssetCategoryDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textAssetCategoryDescription.MinimumSize = New System.Drawing.Size(366, 22)
		Me.textAssetCategoryDescription.Size = New System.Drawing.Size(366, 22)
		'
		'label1AssetCategoryIsActive
		'
		Me.label1AssetCategoryIsActive.Location = New System.Drawing.Point(0, 0)
		Me.label1AssetCategoryIsActive.Name = "label1AssetCategoryIsActive"
		Me.label1AssetCategoryIsActive.TabIndex = 1
		Me.label1AssetCategoryIsActive.Tag = "labelAssetCategoryIsActive"
		Me.label1AssetCategoryIsActive.Text = "Asset Category Is Active:"
		Me.label1AssetCategoryIsActive.StyleSetName = "FieldUltraLabel"
		Me.label1AssetCategoryIsActive.AutoSize = true
		Me.label1AssetCategoryIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.label1AssetCategoryIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1AssetCategoryIsActive.Appearance.ForeColor = System.Drawing.Color.Black
		Me.label1AssetCategoryIsActive.BackColor = System.Drawing.Color.Transparent
		Me.layoutManagerformeaAssetCategory.Controls.Add(Me.label1AssetCategoryIsActive, 0, 1)
		Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.label1AssetCategoryIsActive, 1)
		Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.label1AssetCategoryIsActive, 1)
		Me.label1AssetCategoryIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1AssetCategoryIsActive.MinimumSize = New System.Drawing.Size(0, 0)
		Me.label1AssetCategoryIsActive.Size = New System.Drawing.Size(170, 23)
		'
		'checkAssetCategoryIsActive
		'
		Me.checkAssetCategoryIsActive.Location = New System.Drawing.Point(0, 0)
		Me.checkAssetCategoryIsActive.Name = "checkAssetCategoryIsActive"
		Me.checkAssetCategoryIsActive.Tag = "AssetCategoryIsActive"
		Me.checkAssetCategoryIsActive.TabIndex = 0
		Me.checkAssetCategoryIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
		AddHandler Me.checkAssetCategoryIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
		Me.checkAssetCategoryIsActive.Enabled = true
		Me.layoutManagerformeaAssetCategory.Controls.Add(Me.checkAssetCategoryIsActive, 1, 1)
		Me.layoutManagerformeaAssetCategory.SetColumnSpan(Me.checkAssetCategoryIsActive, 1)
		Me.layoutManagerformeaAssetCategory.SetRowSpan(Me.checkAssetCategoryIsActive, 1)
		Me.checkAssetCategoryIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.checkAssetCategoryIsActive.MinimumSize = New System.Drawing.Size(13, 13)
		Me.checkAssetCategoryIsActive.Size = New System.Drawing.Size(13, 13)
		' 
		' eaAssetCategoryFormUserControl 
		'
		Me.Controls.Add(Me.layoutManagerformeaAssetCategory)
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
		Me.errorProvider1.DataSource = Me.bindingSourceeaAssetCategory
		Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
		Me.Name = "eaAssetCategoryFormUserControl"
		Me.Text = "eaAssetCategory"
		Me.AutoSize = True
		Me.AutoScroll = True
		AddHandler Me.Load, AddressOf Me.eaAssetCategoryFormUserControl_Load
		Me.layoutManagerformeaAssetCategory.ResumeLayout(False)
		Me.layoutManagerformeaAssetCategory.PerformLayout()
		CType(Me.bindingSourceeaAssetCategory, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textAssetCategoryDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dseaAssetCategoryDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#Region "User Control Controls"
	Protected WithEvents label1AssetCategoryDescription As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textAssetCategoryDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1AssetCategoryIsActive As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents checkAssetCategoryIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor

#End Region

End Class
End Namespace
