Imports Deklarit.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win

Namespace SmartParts
Partial Class   xContactAttachmentFormUserControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem


    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip

    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As ErrorProviderValidator


    Private bindingSourcexAttachment As System.Windows.Forms.BindingSource

    Protected layoutManagerformxAttachment As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1AttachmentFileName As UltraLabel
    Protected WithEvents textAttachmentFileName As UltraTextEditor
    Protected WithEvents label1AttachmentTypeID As UltraLabel
    Protected WithEvents textAttachmentTypeID As UltraNumericEditor
    Protected WithEvents label1ContactID As UltraLabel
    Protected WithEvents textContactID As UltraNumericEditor
    

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(xContactAttachmentFormUserControl))
        Dim EditorButton1 As EditorButton
        Dim editorButtonxContactsContactID As EditorButton
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourcexAttachment = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourcexAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformxAttachment = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformxAttachment.SuspendLayout()
        Me.layoutManagerformxAttachment.AutoSize = True
        Me.layoutManagerformxAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformxAttachment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformxAttachment.AutoScroll = False
        Me.layoutManagerformxAttachment.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformxAttachment.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformxAttachment.ColumnCount = 2
        Me.layoutManagerformxAttachment.RowCount = 4
        Me.layoutManagerformxAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformxAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1AttachmentFileName = New Infragistics.Win.Misc.UltraLabel
        Me.textAttachmentFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1AttachmentTypeID = New Infragistics.Win.Misc.UltraLabel
        Me.textAttachmentTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1ContactID = New Infragistics.Win.Misc.UltraLabel
        Me.textContactID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textAttachmentFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textAttachmentTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textContactID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dsxContactAttachmentDataSet1 = New ZenlaRix.xContactAttachmentDataSet
        CType(Me.dsxContactAttachmentDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsxContactAttachmentDataSet1
        '
        Me.dsxContactAttachmentDataSet1.DataSetName = "dsxContactAttachment"
        Me.dsxContactAttachmentDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourcexAttachment
        '
        Me.bindingSourcexAttachment.DataSource = Me.dsxContactAttachmentDataSet1
        Me.bindingSourcexAttachment.DataMember = "xAttachment"
        CType(Me.bindingSourcexAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1AttachmentFileName
        '
        Me.label1AttachmentFileName.Location = New System.Drawing.Point(0, 0)
        Me.label1AttachmentFileName.Name = "label1AttachmentFileName"
        Me.label1AttachmentFileName.TabIndex = 1
        Me.label1AttachmentFileName.Tag = "labelAttachmentFileName"
        Me.label1AttachmentFileName.Text = "File Name:"
        Me.label1AttachmentFileName.StyleSetName = "FieldUltraLabel"
        Me.label1AttachmentFileName.AutoSize = True
        Me.label1AttachmentFileName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1AttachmentFileName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1AttachmentFileName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1AttachmentFileName.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformxAttachment.Controls.Add(Me.label1AttachmentFileName, 0, 0)
        Me.layoutManagerformxAttachment.SetColumnSpan(Me.label1AttachmentFileName, 1)
        Me.layoutManagerformxAttachment.SetRowSpan(Me.label1AttachmentFileName, 1)
        Me.label1AttachmentFileName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1AttachmentFileName.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1AttachmentFileName.Size = New System.Drawing.Size(81, 23)
        '
        'textAttachmentFileName
        '
        Me.textAttachmentFileName.Location = New System.Drawing.Point(0, 0)
        Me.textAttachmentFileName.Name = "textAttachmentFileName"
        Me.textAttachmentFileName.Tag = "AttachmentFileName"
        Me.textAttachmentFileName.TabIndex = 0
        Me.textAttachmentFileName.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textAttachmentFileName.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textAttachmentFileName.ReadOnly = False
        Me.textAttachmentFileName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexAttachment, "AttachmentFileName"))
        Me.textAttachmentFileName.Multiline = True
        Me.textAttachmentFileName.MaxLength = 250
        Me.layoutManagerformxAttachment.Controls.Add(Me.textAttachmentFileName, 1, 0)
        Me.layoutManagerformxAttachment.SetColumnSpan(Me.textAttachmentFileName, 1)
        Me.layoutManagerformxAttachment.SetRowSpan(Me.textAttachmentFileName, 1)
        Me.textAttachmentFileName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAttachmentFileName.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textAttachmentFileName.Size = New System.Drawing.Size(576, 66)
        Me.textAttachmentFileName.Dock = System.Windows.Forms.DockStyle.Fill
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
        Me.layoutManagerformxAttachment.Controls.Add(Me.label1AttachmentTypeID, 0, 1)
        Me.layoutManagerformxAttachment.SetColumnSpan(Me.label1AttachmentTypeID, 1)
        Me.layoutManagerformxAttachment.SetRowSpan(Me.label1AttachmentTypeID, 1)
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
        AddHandler Me.textAttachmentTypeID.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textAttachmentTypeID.ReadOnly = False
        Me.textAttachmentTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textAttachmentTypeID.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
        Me.textAttachmentTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAttachment, "AttachmentTypeID"))
        Me.textAttachmentTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textAttachmentTypeID.MaxValue = Decimal.MaxValue
        Me.textAttachmentTypeID.MinValue = Decimal.MinValue
        Me.textAttachmentTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        EditorButton1 = New EditorButton
        EditorButton1.Key = "editorButtonxContactAttachmentTypeAttachmentTypeID"
        EditorButton1.Tag = "editorButtonxContactAttachmentTypeAttachmentTypeID"
        EditorButton1.Text = "..."
        Me.textAttachmentTypeID.ButtonsRight.Add(EditorButton1)
        AddHandler Me.textAttachmentTypeID.EditorButtonClick, New Infragistics.Win.UltraWinEditors.EditorButtonEventHandler(AddressOf Me.CallPromptxContactAttachmentTypeAttachmentTypeID)
        Me.layoutManagerformxAttachment.Controls.Add(Me.textAttachmentTypeID, 1, 1)
        Me.layoutManagerformxAttachment.SetColumnSpan(Me.textAttachmentTypeID, 1)
        Me.layoutManagerformxAttachment.SetRowSpan(Me.textAttachmentTypeID, 1)
        Me.textAttachmentTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textAttachmentTypeID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textAttachmentTypeID.Size = New System.Drawing.Size(119, 22)
        '
        'label1ContactID
        '
        Me.label1ContactID.Location = New System.Drawing.Point(0, 0)
        Me.label1ContactID.Name = "label1ContactID"
        Me.label1ContactID.TabIndex = 1
        Me.label1ContactID.Tag = "labelContactID"
        Me.label1ContactID.Text = "Contact ID:"
        Me.label1ContactID.StyleSetName = "FieldUltraLabel"
        Me.label1ContactID.AutoSize = True
        Me.label1ContactID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1ContactID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1ContactID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1ContactID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformxAttachment.Controls.Add(Me.label1ContactID, 0, 2)
        Me.layoutManagerformxAttachment.SetColumnSpan(Me.label1ContactID, 1)
        Me.layoutManagerformxAttachment.SetRowSpan(Me.label1ContactID, 1)
        Me.label1ContactID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1ContactID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1ContactID.Size = New System.Drawing.Size(86, 23)
        '
        'textContactID
        '
        Me.textContactID.Location = New System.Drawing.Point(0, 0)
        Me.textContactID.Name = "textContactID"
        Me.textContactID.Tag = "ContactID"
        Me.textContactID.TabIndex = 0
        Me.textContactID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textContactID.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textContactID.ReadOnly = False
        Me.textContactID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textContactID.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
        Me.textContactID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAttachment, "ContactID"))
        Me.textContactID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textContactID.MaxValue = Decimal.MaxValue
        Me.textContactID.MinValue = Decimal.MinValue
        Me.textContactID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButtonxContactsContactID = New EditorButton
        editorButtonxContactsContactID.Key = "editorButtonxContactsContactID"
        editorButtonxContactsContactID.Tag = "editorButtonxContactsContactID"
        editorButtonxContactsContactID.Text = "..."
        Me.textContactID.ButtonsRight.Add(editorButtonxContactsContactID)
        AddHandler Me.textContactID.EditorButtonClick, New Infragistics.Win.UltraWinEditors.EditorButtonEventHandler(AddressOf Me.CallPromptxContactsContactID)
        Me.layoutManagerformxAttachment.Controls.Add(Me.textContactID, 1, 2)
        Me.layoutManagerformxAttachment.SetColumnSpan(Me.textContactID, 1)
        Me.layoutManagerformxAttachment.SetRowSpan(Me.textContactID, 1)
        Me.textContactID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textContactID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textContactID.Size = New System.Drawing.Size(119, 22)
        '
        'xContactAttachmentFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformxAttachment)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourcexAttachment
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "xContactAttachmentFormUserControl"
        Me.Text = "xContactAttachment"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, New EventHandler(AddressOf Me.xContactAttachmentFormUserControl_Load)
        Me.layoutManagerformxAttachment.ResumeLayout(False)
        Me.layoutManagerformxAttachment.PerformLayout()
        CType(Me.bindingSourcexAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAttachmentFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textAttachmentTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textContactID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsxContactAttachmentDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
