Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace SmartParts
    Partial Class eaMobileNewAssetTypeFormUserControl
        Inherits System.Windows.Forms.UserControl

        Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
        Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
        Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
        Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
        Private bindingSourceeaMobileNewAssetType As System.Windows.Forms.BindingSource

        'Form overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Protected layoutManagerformeaMobileNewAssetType As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1NewAssetTypeBarcode As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textNewAssetTypeBarcode As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1NewAssetTypeDescription As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textNewAssetTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1NewCODuration As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textNewCODuration As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1AssetCategoryID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textAssetCategoryID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eaMobileNewAssetTypeFormUserControl))
            Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu
            Me.SetNullItem = New System.Windows.Forms.MenuItem
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourceeaMobileNewAssetType = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourceeaMobileNewAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformeaMobileNewAssetType = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaMobileNewAssetType.SuspendLayout()
            CType(Me.layoutManagerformeaMobileNewAssetType, System.Windows.Forms.Panel).AutoSize = True
            Me.layoutManagerformeaMobileNewAssetType.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaMobileNewAssetType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaMobileNewAssetType.AutoScroll = False
            Me.layoutManagerformeaMobileNewAssetType.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaMobileNewAssetType.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaMobileNewAssetType.ColumnCount = 2
            Me.layoutManagerformeaMobileNewAssetType.RowCount = 5
            Me.layoutManagerformeaMobileNewAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
            Me.layoutManagerformeaMobileNewAssetType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformeaMobileNewAssetType.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.label1NewAssetTypeBarcode = New Infragistics.Win.Misc.UltraLabel
            Me.textNewAssetTypeBarcode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.label1NewAssetTypeDescription = New Infragistics.Win.Misc.UltraLabel
            Me.textNewAssetTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.label1NewCODuration = New Infragistics.Win.Misc.UltraLabel
            Me.textNewCODuration = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.label1AssetCategoryID = New Infragistics.Win.Misc.UltraLabel
            Me.textAssetCategoryID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            CType(Me.textNewAssetTypeBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textNewAssetTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textNewCODuration, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textAssetCategoryID, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dseaMobileNewAssetTypeDataSet1 = New ZenlaRix.eaMobileNewAssetTypeDataSet
            CType(Me.dseaMobileNewAssetTypeDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'dseaMobileNewAssetTypeDataSet1
            '
            Me.dseaMobileNewAssetTypeDataSet1.DataSetName = "dseaMobileNewAssetType"
            Me.dseaMobileNewAssetTypeDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            '
            'bindingSourceeaMobileNewAssetType
            '
            Me.bindingSourceeaMobileNewAssetType.DataSource = Me.dseaMobileNewAssetTypeDataSet1
            Me.bindingSourceeaMobileNewAssetType.DataMember = "eaMobileNewAssetType"
            CType(Me.bindingSourceeaMobileNewAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'label1NewAssetTypeBarcode
            '
            Me.label1NewAssetTypeBarcode.Location = New System.Drawing.Point(0, 0)
            Me.label1NewAssetTypeBarcode.Name = "label1NewAssetTypeBarcode"
            Me.label1NewAssetTypeBarcode.TabIndex = 1
            Me.label1NewAssetTypeBarcode.Tag = "labelNewAssetTypeBarcode"
            Me.label1NewAssetTypeBarcode.Text = "New Asset Type Barcode:"
            Me.label1NewAssetTypeBarcode.StyleSetName = "FieldUltraLabel"
            Me.label1NewAssetTypeBarcode.AutoSize = True
            Me.label1NewAssetTypeBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1NewAssetTypeBarcode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1NewAssetTypeBarcode.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1NewAssetTypeBarcode.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.label1NewAssetTypeBarcode, 0, 0)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.label1NewAssetTypeBarcode, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.label1NewAssetTypeBarcode, 1)
            Me.label1NewAssetTypeBarcode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1NewAssetTypeBarcode.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1NewAssetTypeBarcode.Size = New System.Drawing.Size(172, 23)
            '
            'textNewAssetTypeBarcode
            '
            Me.textNewAssetTypeBarcode.Location = New System.Drawing.Point(0, 0)
            Me.textNewAssetTypeBarcode.Name = "textNewAssetTypeBarcode"
            Me.textNewAssetTypeBarcode.Tag = "NewAssetTypeBarcode"
            Me.textNewAssetTypeBarcode.TabIndex = 0
            Me.textNewAssetTypeBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textNewAssetTypeBarcode.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
            Me.textNewAssetTypeBarcode.ReadOnly = False
            Me.textNewAssetTypeBarcode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAssetType, "NewAssetTypeBarcode"))
            Me.textNewAssetTypeBarcode.MaxLength = 50
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.textNewAssetTypeBarcode, 1, 0)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.textNewAssetTypeBarcode, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.textNewAssetTypeBarcode, 1)
            Me.textNewAssetTypeBarcode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textNewAssetTypeBarcode.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textNewAssetTypeBarcode.Size = New System.Drawing.Size(366, 22)
            '
            'label1NewAssetTypeDescription
            '
            Me.label1NewAssetTypeDescription.Location = New System.Drawing.Point(0, 0)
            Me.label1NewAssetTypeDescription.Name = "label1NewAssetTypeDescription"
            Me.label1NewAssetTypeDescription.TabIndex = 1
            Me.label1NewAssetTypeDescription.Tag = "labelNewAssetTypeDescription"
            Me.label1NewAssetTypeDescription.Text = "New Asset Type Description:"
            Me.label1NewAssetTypeDescription.StyleSetName = "FieldUltraLabel"
            Me.label1NewAssetTypeDescription.AutoSize = True
            Me.label1NewAssetTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1NewAssetTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1NewAssetTypeDescription.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1NewAssetTypeDescription.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.label1NewAssetTypeDescription, 0, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.label1NewAssetTypeDescription, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.label1NewAssetTypeDescription, 1)
            Me.label1NewAssetTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1NewAssetTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1NewAssetTypeDescription.Size = New System.Drawing.Size(192, 23)
            '
            'textNewAssetTypeDescription
            '
            Me.textNewAssetTypeDescription.Location = New System.Drawing.Point(0, 0)
            Me.textNewAssetTypeDescription.Name = "textNewAssetTypeDescription"
            Me.textNewAssetTypeDescription.Tag = "NewAssetTypeDescription"
            Me.textNewAssetTypeDescription.TabIndex = 0
            Me.textNewAssetTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textNewAssetTypeDescription.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
            Me.textNewAssetTypeDescription.ReadOnly = False
            Me.textNewAssetTypeDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewAssetType, "NewAssetTypeDescription"))
            Me.textNewAssetTypeDescription.MaxLength = 50
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.textNewAssetTypeDescription, 1, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.textNewAssetTypeDescription, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.textNewAssetTypeDescription, 1)
            Me.textNewAssetTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textNewAssetTypeDescription.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textNewAssetTypeDescription.Size = New System.Drawing.Size(366, 22)
            '
            'label1NewCODuration
            '
            Me.label1NewCODuration.Location = New System.Drawing.Point(0, 0)
            Me.label1NewCODuration.Name = "label1NewCODuration"
            Me.label1NewCODuration.TabIndex = 1
            Me.label1NewCODuration.Tag = "labelNewCODuration"
            Me.label1NewCODuration.Text = "New CO Duration:"
            Me.label1NewCODuration.StyleSetName = "FieldUltraLabel"
            Me.label1NewCODuration.AutoSize = True
            Me.label1NewCODuration.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1NewCODuration.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1NewCODuration.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1NewCODuration.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.label1NewCODuration, 0, 2)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.label1NewCODuration, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.label1NewCODuration, 1)
            Me.label1NewCODuration.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1NewCODuration.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1NewCODuration.Size = New System.Drawing.Size(126, 23)
            '
            'textNewCODuration
            '
            Me.textNewCODuration.Location = New System.Drawing.Point(0, 0)
            Me.textNewCODuration.Name = "textNewCODuration"
            Me.textNewCODuration.Tag = "NewCODuration"
            Me.textNewCODuration.TabIndex = 0
            Me.textNewCODuration.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textNewCODuration.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
            Me.textNewCODuration.ReadOnly = False
            Me.textNewCODuration.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textNewCODuration.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
            Me.textNewCODuration.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileNewAssetType, "NewCODuration"))
            Me.textNewCODuration.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textNewCODuration.MaskInput = "{LOC}-nnnnn"
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.textNewCODuration, 1, 2)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.textNewCODuration, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.textNewCODuration, 1)
            Me.textNewCODuration.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textNewCODuration.MinimumSize = New System.Drawing.Size(51, 22)
            Me.textNewCODuration.Size = New System.Drawing.Size(51, 22)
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
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.label1AssetCategoryID, 0, 3)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.label1AssetCategoryID, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.label1AssetCategoryID, 1)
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
            AddHandler Me.textAssetCategoryID.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
            Me.textAssetCategoryID.ReadOnly = False
            Me.textAssetCategoryID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textAssetCategoryID.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
            Me.textAssetCategoryID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileNewAssetType, "AssetCategoryID"))
            Me.textAssetCategoryID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
            Me.textAssetCategoryID.MaxValue = New Decimal(-1, -1, -1, False, CType(0, Byte))
            Me.textAssetCategoryID.MinValue = New Decimal(-1, -1, -1, True, CType(0, Byte))
            Me.textAssetCategoryID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            EditorButton2.Key = "editorButtoneaAssetCategoryAssetCategoryID"
            EditorButton2.Tag = "editorButtoneaAssetCategoryAssetCategoryID"
            EditorButton2.Text = "..."
            Me.textAssetCategoryID.ButtonsRight.Add(EditorButton2)
            AddHandler Me.textAssetCategoryID.EditorButtonClick, New Infragistics.Win.UltraWinEditors.EditorButtonEventHandler(AddressOf Me.CallPrompteaAssetCategoryAssetCategoryID)
            Me.layoutManagerformeaMobileNewAssetType.Controls.Add(Me.textAssetCategoryID, 1, 3)
            Me.layoutManagerformeaMobileNewAssetType.SetColumnSpan(Me.textAssetCategoryID, 1)
            Me.layoutManagerformeaMobileNewAssetType.SetRowSpan(Me.textAssetCategoryID, 1)
            Me.textAssetCategoryID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textAssetCategoryID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textAssetCategoryID.Size = New System.Drawing.Size(119, 22)
            '
            'eaMobileNewAssetTypeFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformeaMobileNewAssetType)
            Me.SetNullItem.Index = 0
            Me.SetNullItem.Text = "Set Null"
            AddHandler Me.SetNullItem.Click, New System.EventHandler(AddressOf Me.SetNullItem_Click)
            AddHandler Me.contextMenu1.Popup, New System.EventHandler(AddressOf Me.contextMenu1_Popup)
            Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
            Me.errorProvider1.DataSource = Me.bindingSourceeaMobileNewAssetType
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            Me.Name = "eaMobileNewAssetTypeFormUserControl"
            Me.Text = "eaMobileNewAssetType"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaMobileNewAssetTypeFormUserControl_Load)
            Me.layoutManagerformeaMobileNewAssetType.ResumeLayout(False)
            Me.layoutManagerformeaMobileNewAssetType.PerformLayout()
            CType(Me.bindingSourceeaMobileNewAssetType, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textNewAssetTypeBarcode, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textNewAssetTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textNewCODuration, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textAssetCategoryID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dseaMobileNewAssetTypeDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
    End Class
End Namespace
