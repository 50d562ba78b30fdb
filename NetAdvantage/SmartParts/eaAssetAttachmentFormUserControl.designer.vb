Option Strict Off
Option Explicit On

Namespace SmartParts
Partial Class eaAssetAttachmentFormUserControl
   Inherits System.Windows.Forms.UserControl

   Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
   Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
   Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
   Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
   Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
   Private bindingSourceeaAssetAttachment As System.Windows.Forms.BindingSource
   Protected layoutManagerformeaAssetAttachment As System.Windows.Forms.TableLayoutPanel
   Protected WithEvents label1AssetID As Infragistics.Win.Misc.UltraLabel
   Protected WithEvents textAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
   Protected WithEvents label1AssetAttachmentFileName As Infragistics.Win.Misc.UltraLabel
   Protected WithEvents textAssetAttachmentFileName As Infragistics.Win.UltraWinEditors.UltraTextEditor
   Protected WithEvents label1AttachmentTypeID As Infragistics.Win.Misc.UltraLabel
   Protected WithEvents textAttachmentTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
   ' Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer = Nothing

   'UserControl overrides dispose to clean up the component list.
   Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
         If Not (components Is Nothing) Then
            components.Dispose()
         End If
      End If
      MyBase.Dispose(disposing)
   End Sub


   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaAssetAttachmentFormUserControl))
        Dim textAssetID_EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim textAttachmentTypeID_EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaAssetAttachment = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaAssetAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaAssetAttachment = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaAssetAttachment.SuspendLayout()
        CType(Me.layoutManagerformeaAssetAttachment, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAssetAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAssetAttachment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAssetAttachment.AutoScroll = False
        Me.layoutManagerformeaAssetAttachment.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAssetAttachment.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAssetAttachment.ColumnCount = 2
        Me.layoutManagerformeaAssetAttachment.RowCount = 4
        Me.layoutManagerformeaAssetAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAssetAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaAssetAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaAssetAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1AssetID = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1AssetAttachmentFileName = New Infragistics.Win.Misc.UltraLabel
        Me.textAssetAttachmentFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AttachmentTypeID = New Infragistics.Win.Misc.UltraLabel
        Me.textAttachmentTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAssetAttachmentFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAttachmentTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaAssetAttachmentDataSet1 = New ZenlaRix.eaAssetAttachmentDataSet
        CType(Me.dseaAssetAttachmentDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaAssetAttachmentDataSet1
        '
        Me.dseaAssetAttachmentDataSet1.DataSetName = "dseaAssetAttachment"
        Me.dseaAssetAttachmentDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaAssetAttachment
        '
        Me.bindingSourceeaAssetAttachment.DataSource = Me.dseaAssetAttachmentDataSet1
        Me.bindingSourceeaAssetAttachment.DataMember = "eaAssetAttachment"
        CType(Me.bindingSourceeaAssetAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformeaAssetAttachment.Controls.Add(Me.label1AssetID, 0, 0)
        Me.layoutManagerformeaAssetAttachment.SetColumnSpan(Me.label1AssetID, 1)
        Me.layoutManagerformeaAssetAttachment.SetRowSpan(Me.label1AssetID, 1)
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
        Me.textAssetID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetAttachment, "AssetID"))
        Me.textAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Integer]
        Me.textAssetID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textAssetID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        textAssetID_EditorButton1.Key = "editorButtoneaAssetAssetID"
        textAssetID_EditorButton1.Tag = "editorButtoneaAssetAssetID"
        textAssetID_EditorButton1.Text = "..."
        Me.textAssetID.ButtonsRight.Add(textAssetID_EditorButton1)
        AddHandler Me.textAssetID.EditorButtonClick, AddressOf Me.CallPrompteaAssetAssetID
        Me.layoutManagerformeaAssetAttachment.Controls.Add(Me.textAssetID, 1, 0)
        Me.layoutManagerformeaAssetAttachment.SetColumnSpan(Me.textAssetID, 1)
        Me.layoutManagerformeaAssetAttachment.SetRowSpan(Me.textAssetID, 1)
        Me.textAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAssetID.Size = New System.Drawing.Size(119, 22)
        '
        'label1AssetAttachmentFileName
        '
        Me.label1AssetAttachmentFileName.Location = New System.Drawing.Point(0, 0)
        Me.label1AssetAttachmentFileName.Name = "label1AssetAttachmentFileName"
        Me.label1AssetAttachmentFileName.TabIndex = 1
        Me.label1AssetAttachmentFileName.Tag = "labelAssetAttachmentFileName"
        Me.label1AssetAttachmentFileName.Text = "Asset Attachment Fil Name:"
        Me.label1AssetAttachmentFileName.StyleSetName = "FieldUltraLabel"
        Me.label1AssetAttachmentFileName.AutoSize = True
        Me.label1AssetAttachmentFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1AssetAttachmentFileName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AssetAttachmentFileName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AssetAttachmentFileName.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetAttachment.Controls.Add(Me.label1AssetAttachmentFileName, 0, 1)
        Me.layoutManagerformeaAssetAttachment.SetColumnSpan(Me.label1AssetAttachmentFileName, 1)
        Me.layoutManagerformeaAssetAttachment.SetRowSpan(Me.label1AssetAttachmentFileName, 1)
        Me.label1AssetAttachmentFileName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AssetAttachmentFileName.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AssetAttachmentFileName.Size = New System.Drawing.Size(187, 23)
        '
        'textAssetAttachmentFileName
        '
        Me.textAssetAttachmentFileName.Location = New System.Drawing.Point(0, 0)
        Me.textAssetAttachmentFileName.Name = "textAssetAttachmentFileName"
        Me.textAssetAttachmentFileName.Tag = "AssetAttachmentFileName"
        Me.textAssetAttachmentFileName.TabIndex = 0
        Me.textAssetAttachmentFileName.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAssetAttachmentFileName.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAssetAttachmentFileName.ReadOnly = False
        Me.textAssetAttachmentFileName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaAssetAttachment, "AssetAttachmentFileName"))
        Me.textAssetAttachmentFileName.Multiline = True
        Me.textAssetAttachmentFileName.MaxLength = 250
        Me.layoutManagerformeaAssetAttachment.Controls.Add(Me.textAssetAttachmentFileName, 1, 1)
        Me.layoutManagerformeaAssetAttachment.SetColumnSpan(Me.textAssetAttachmentFileName, 1)
        Me.layoutManagerformeaAssetAttachment.SetRowSpan(Me.textAssetAttachmentFileName, 1)
        Me.textAssetAttachmentFileName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAssetAttachmentFileName.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textAssetAttachmentFileName.Size = New System.Drawing.Size(576, 66)
        Me.textAssetAttachmentFileName.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'label1AttachmentTypeID
        '
        Me.label1AttachmentTypeID.Location = New System.Drawing.Point(0, 0)
        Me.label1AttachmentTypeID.Name = "label1AttachmentTypeID"
        Me.label1AttachmentTypeID.TabIndex = 1
        Me.label1AttachmentTypeID.Tag = "labelAttachmentTypeID"
        Me.label1AttachmentTypeID.Text = "Attachment Type ID:"
        Me.label1AttachmentTypeID.StyleSetName = "FieldUltraLabel"
        Me.label1AttachmentTypeID.AutoSize = True
        Me.label1AttachmentTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1AttachmentTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AttachmentTypeID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AttachmentTypeID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaAssetAttachment.Controls.Add(Me.label1AttachmentTypeID, 0, 2)
        Me.layoutManagerformeaAssetAttachment.SetColumnSpan(Me.label1AttachmentTypeID, 1)
        Me.layoutManagerformeaAssetAttachment.SetRowSpan(Me.label1AttachmentTypeID, 1)
        Me.label1AttachmentTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AttachmentTypeID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AttachmentTypeID.Size = New System.Drawing.Size(144, 23)
        '
        'textAttachmentTypeID
        '
        Me.textAttachmentTypeID.Location = New System.Drawing.Point(0, 0)
        Me.textAttachmentTypeID.Name = "textAttachmentTypeID"
        Me.textAttachmentTypeID.Tag = "AttachmentTypeID"
        Me.textAttachmentTypeID.TabIndex = 0
        Me.textAttachmentTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAttachmentTypeID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textAttachmentTypeID.ReadOnly = False
        Me.textAttachmentTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAttachmentTypeID.Enter, AddressOf Me.numericEditor_Enter
        Me.textAttachmentTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaAssetAttachment, "AttachmentTypeID"))
        Me.textAttachmentTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Integer]
        Me.textAttachmentTypeID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textAttachmentTypeID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textAttachmentTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        textAttachmentTypeID_EditorButton1.Key = "editorButtonxContactAttachmentTypeAttachmentTypeID"
        textAttachmentTypeID_EditorButton1.Tag = "editorButtonxContactAttachmentTypeAttachmentTypeID"
        textAttachmentTypeID_EditorButton1.Text = "..."
        Me.textAttachmentTypeID.ButtonsRight.Add(textAttachmentTypeID_EditorButton1)
        AddHandler Me.textAttachmentTypeID.EditorButtonClick, AddressOf Me.CallPromptxContactAttachmentTypeAttachmentTypeID
        Me.layoutManagerformeaAssetAttachment.Controls.Add(Me.textAttachmentTypeID, 1, 2)
        Me.layoutManagerformeaAssetAttachment.SetColumnSpan(Me.textAttachmentTypeID, 1)
        Me.layoutManagerformeaAssetAttachment.SetRowSpan(Me.textAttachmentTypeID, 1)
        Me.textAttachmentTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAttachmentTypeID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAttachmentTypeID.Size = New System.Drawing.Size(119, 22)
        '
        'eaAssetAttachmentFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaAssetAttachment)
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
        Me.errorProvider1.DataSource = Me.bindingSourceeaAssetAttachment
        '
        'errorProviderValidator1
        '
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        '
        'eaAssetAttachmentFormUserControl
        '
        Me.Name = "eaAssetAttachmentFormUserControl"
        Me.Text = "eaAssetAttachment"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaAssetAttachmentFormUserControl_Load
        Me.layoutManagerformeaAssetAttachment.ResumeLayout(False)
        Me.layoutManagerformeaAssetAttachment.PerformLayout()
        CType(Me.bindingSourceeaAssetAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAssetAttachmentFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAttachmentTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaAssetAttachmentDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

   End Sub

End Class

End Namespace
