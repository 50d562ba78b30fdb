Namespace SmartParts
Partial Class [eaMobileMaintenanceFormUserControl]
    Inherits System.Windows.Forms.UserControl

    Private bindingSourceeaMobileMaintenance As System.Windows.Forms.BindingSource

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator


    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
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
        Dim editorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim editorButton2 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileMaintenanceFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMobileMaintenance = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMobileMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMobileMaintenance = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileMaintenance.SuspendLayout()
        Me.layoutManagerformeaMobileMaintenance.AutoSize = True
        Me.layoutManagerformeaMobileMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMobileMaintenance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileMaintenance.AutoScroll = False
        Me.layoutManagerformeaMobileMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileMaintenance.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMobileMaintenance.ColumnCount = 2
        Me.layoutManagerformeaMobileMaintenance.RowCount = 6
        Me.layoutManagerformeaMobileMaintenance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileMaintenance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1MobileMaintenanceAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textMobileMaintenanceAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1MobileMaintenanceNotes = New Infragistics.Win.Misc.UltraLabel
        Me.textMobileMaintenanceNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1MobileMaintenanceCompletionDate = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerMobileMaintenanceCompletionDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1ConditionID = New Infragistics.Win.Misc.UltraLabel
        Me.textConditionID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1ContactID = New Infragistics.Win.Misc.UltraLabel
        Me.textContactID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textMobileMaintenanceAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textMobileMaintenanceNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textConditionID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textContactID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMobileMaintenanceDataSet1 = New ZenlaRix.eaMobileMaintenanceDataSet
        CType(Me.dseaMobileMaintenanceDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dseaMobileMaintenanceDataSet1.DataSetName = "dseaMobileMaintenance"
        Me.dseaMobileMaintenanceDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.bindingSourceeaMobileMaintenance.DataSource = Me.dseaMobileMaintenanceDataSet1
        Me.bindingSourceeaMobileMaintenance.DataMember = "eaMobileMaintenance"
        CType(Me.bindingSourceeaMobileMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        '-------------------------------------------------------------
        'label1MobileMaintenanceAssetNo
        '-------------------------------------------------------------
        Me.label1MobileMaintenanceAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1MobileMaintenanceAssetNo.Name = "label1MobileMaintenanceAssetNo"
        Me.label1MobileMaintenanceAssetNo.TabIndex = 1
        Me.label1MobileMaintenanceAssetNo.Tag = "labelMobileMaintenanceAssetNo"
        Me.label1MobileMaintenanceAssetNo.Text = "Mobile Maintenance Asset No:"
        Me.label1MobileMaintenanceAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1MobileMaintenanceAssetNo.AutoSize = True
        Me.label1MobileMaintenanceAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MobileMaintenanceAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MobileMaintenanceAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MobileMaintenanceAssetNo.BackColor = System.Drawing.Color.Transparent

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.label1MobileMaintenanceAssetNo, 0, 0)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.label1MobileMaintenanceAssetNo, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.label1MobileMaintenanceAssetNo, 1)
        Me.label1MobileMaintenanceAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MobileMaintenanceAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MobileMaintenanceAssetNo.Size = New System.Drawing.Size(202, 23)

        '-------------------------------------------------------------
        'textMobileMaintenanceAssetNo
        '-------------------------------------------------------------
        Me.textMobileMaintenanceAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textMobileMaintenanceAssetNo.Name = "textMobileMaintenanceAssetNo"
        Me.textMobileMaintenanceAssetNo.Tag = "MobileMaintenanceAssetNo"
        Me.textMobileMaintenanceAssetNo.TabIndex = 0
        Me.textMobileMaintenanceAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textMobileMaintenanceAssetNo.MouseEnter, AddressOf mouseEnter_Text
        Me.textMobileMaintenanceAssetNo.ReadOnly = False
        Me.textMobileMaintenanceAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileMaintenance, "MobileMaintenanceAssetNo"))
        Me.textMobileMaintenanceAssetNo.MaxLength = 50

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.textMobileMaintenanceAssetNo, 1, 0)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.textMobileMaintenanceAssetNo, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.textMobileMaintenanceAssetNo, 1)
        Me.textMobileMaintenanceAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMobileMaintenanceAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textMobileMaintenanceAssetNo.Size = New System.Drawing.Size(366, 22)

        '-------------------------------------------------------------
        'label1MobileMaintenanceNotes
        '-------------------------------------------------------------
        Me.label1MobileMaintenanceNotes.Location = New System.Drawing.Point(0, 0)
        Me.label1MobileMaintenanceNotes.Name = "label1MobileMaintenanceNotes"
        Me.label1MobileMaintenanceNotes.TabIndex = 1
        Me.label1MobileMaintenanceNotes.Tag = "labelMobileMaintenanceNotes"
        Me.label1MobileMaintenanceNotes.Text = "Mobile Maintenance Notes:"
        Me.label1MobileMaintenanceNotes.StyleSetName = "FieldUltraLabel"
        Me.label1MobileMaintenanceNotes.AutoSize = True
        Me.label1MobileMaintenanceNotes.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MobileMaintenanceNotes.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MobileMaintenanceNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MobileMaintenanceNotes.BackColor = System.Drawing.Color.Transparent

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.label1MobileMaintenanceNotes, 0, 1)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.label1MobileMaintenanceNotes, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.label1MobileMaintenanceNotes, 1)
        Me.label1MobileMaintenanceNotes.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MobileMaintenanceNotes.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MobileMaintenanceNotes.Size = New System.Drawing.Size(183, 23)

        '-------------------------------------------------------------
        'textMobileMaintenanceNotes
        '-------------------------------------------------------------
        Me.textMobileMaintenanceNotes.Location = New System.Drawing.Point(0, 0)
        Me.textMobileMaintenanceNotes.Name = "textMobileMaintenanceNotes"
        Me.textMobileMaintenanceNotes.Tag = "MobileMaintenanceNotes"
        Me.textMobileMaintenanceNotes.TabIndex = 0
        Me.textMobileMaintenanceNotes.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textMobileMaintenanceNotes.MouseEnter, AddressOf mouseEnter_Text
        Me.textMobileMaintenanceNotes.ReadOnly = False
        Me.textMobileMaintenanceNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileMaintenance, "MobileMaintenanceNotes"))
        Me.textMobileMaintenanceNotes.MaxLength = 50

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.textMobileMaintenanceNotes, 1, 1)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.textMobileMaintenanceNotes, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.textMobileMaintenanceNotes, 1)
        Me.textMobileMaintenanceNotes.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMobileMaintenanceNotes.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textMobileMaintenanceNotes.Size = New System.Drawing.Size(366, 22)

        '-------------------------------------------------------------
        'label1MobileMaintenanceCompletionDate
        '-------------------------------------------------------------
        Me.label1MobileMaintenanceCompletionDate.Location = New System.Drawing.Point(0, 0)
        Me.label1MobileMaintenanceCompletionDate.Name = "label1MobileMaintenanceCompletionDate"
        Me.label1MobileMaintenanceCompletionDate.TabIndex = 1
        Me.label1MobileMaintenanceCompletionDate.Tag = "labelMobileMaintenanceCompletionDate"
        Me.label1MobileMaintenanceCompletionDate.Text = "Mobile Maintenance Completion Date:"
        Me.label1MobileMaintenanceCompletionDate.StyleSetName = "FieldUltraLabel"
        Me.label1MobileMaintenanceCompletionDate.AutoSize = True
        Me.label1MobileMaintenanceCompletionDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MobileMaintenanceCompletionDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MobileMaintenanceCompletionDate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MobileMaintenanceCompletionDate.BackColor = System.Drawing.Color.Transparent

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.label1MobileMaintenanceCompletionDate, 0, 2)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.label1MobileMaintenanceCompletionDate, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.label1MobileMaintenanceCompletionDate, 1)
        Me.label1MobileMaintenanceCompletionDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MobileMaintenanceCompletionDate.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MobileMaintenanceCompletionDate.Size = New System.Drawing.Size(251, 23)

        '-------------------------------------------------------------
        'datePickerMobileMaintenanceCompletionDate
        '-------------------------------------------------------------
        Me.datePickerMobileMaintenanceCompletionDate.Location = New System.Drawing.Point(0, 0)
        Me.datePickerMobileMaintenanceCompletionDate.Name = "datePickerMobileMaintenanceCompletionDate"
        Me.datePickerMobileMaintenanceCompletionDate.Tag = "MobileMaintenanceCompletionDate"
        Me.datePickerMobileMaintenanceCompletionDate.TabIndex = 0
        Me.datePickerMobileMaintenanceCompletionDate.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.datePickerMobileMaintenanceCompletionDate.MouseEnter, AddressOf mouseEnter_Text
        Me.datePickerMobileMaintenanceCompletionDate.Enabled = True


        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.datePickerMobileMaintenanceCompletionDate, 1, 2)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.datePickerMobileMaintenanceCompletionDate, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.datePickerMobileMaintenanceCompletionDate, 1)
        Me.datePickerMobileMaintenanceCompletionDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerMobileMaintenanceCompletionDate.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerMobileMaintenanceCompletionDate.Size = New System.Drawing.Size(100, 22)

        '-------------------------------------------------------------
        'label1ConditionID
        '-------------------------------------------------------------
        Me.label1ConditionID.Location = New System.Drawing.Point(0, 0)
        Me.label1ConditionID.Name = "label1ConditionID"
        Me.label1ConditionID.TabIndex = 1
        Me.label1ConditionID.Tag = "labelConditionID"
        Me.label1ConditionID.Text = "Condition ID:"
        Me.label1ConditionID.StyleSetName = "FieldUltraLabel"
        Me.label1ConditionID.AutoSize = True
        Me.label1ConditionID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1ConditionID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1ConditionID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1ConditionID.BackColor = System.Drawing.Color.Transparent

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.label1ConditionID, 0, 3)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.label1ConditionID, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.label1ConditionID, 1)
        Me.label1ConditionID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1ConditionID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1ConditionID.Size = New System.Drawing.Size(98, 23)

        '-------------------------------------------------------------
        'textConditionID
        '-------------------------------------------------------------
        Me.textConditionID.Location = New System.Drawing.Point(0, 0)
        Me.textConditionID.Name = "textConditionID"
        Me.textConditionID.Tag = "ConditionID"
        Me.textConditionID.TabIndex = 0
        Me.textConditionID.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textConditionID.MouseEnter, AddressOf mouseEnter_Text
        Me.textConditionID.ReadOnly = False
        Me.textConditionID.PromptChar = " "c
        AddHandler Me.textConditionID.Enter, AddressOf numericEditor_Enter
        Me.textConditionID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileMaintenance, "ConditionID"))
        Me.textConditionID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textConditionID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textConditionID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textConditionID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton()
        editorButton1.Key = "editorButtoneaConditionConditionID"
        editorButton1.Tag = "editorButtoneaConditionConditionID"
        editorButton1.Text = "..."
        Me.textConditionID.ButtonsRight.Add(editorButton1)

        AddHandler Me.textConditionID.EditorButtonClick, AddressOf CallPrompteaConditionConditionID
        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.textConditionID, 1, 3)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.textConditionID, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.textConditionID, 1)
        Me.textConditionID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textConditionID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textConditionID.Size = New System.Drawing.Size(119, 22)

        '-------------------------------------------------------------
        'label1ContactID
        '-------------------------------------------------------------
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

        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.label1ContactID, 0, 4)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.label1ContactID, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.label1ContactID, 1)
        Me.label1ContactID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1ContactID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1ContactID.Size = New System.Drawing.Size(86, 23)

        '-------------------------------------------------------------
        'textContactID
        '-------------------------------------------------------------
        Me.textContactID.Location = New System.Drawing.Point(0, 0)
        Me.textContactID.Name = "textContactID"
        Me.textContactID.Tag = "ContactID"
        Me.textContactID.TabIndex = 0
        Me.textContactID.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textContactID.MouseEnter, AddressOf mouseEnter_Text
        Me.textContactID.ReadOnly = False
        Me.textContactID.PromptChar = " "c
        AddHandler Me.textContactID.Enter, AddressOf numericEditor_Enter
        Me.textContactID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileMaintenance, "ContactID"))
        Me.textContactID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textContactID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textContactID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textContactID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButton2 = New Infragistics.Win.UltraWinEditors.EditorButton()
        editorButton2.Key = "editorButtonxContactsContactID"
        editorButton2.Tag = "editorButtonxContactsContactID"
        editorButton2.Text = "..."
        Me.textContactID.ButtonsRight.Add(editorButton2)

        AddHandler Me.textContactID.EditorButtonClick, AddressOf CallPromptxContactsContactID
        Me.layoutManagerformeaMobileMaintenance.Controls.Add(Me.textContactID, 1, 4)
        Me.layoutManagerformeaMobileMaintenance.SetColumnSpan(Me.textContactID, 1)
        Me.layoutManagerformeaMobileMaintenance.SetRowSpan(Me.textContactID, 1)
        Me.textContactID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textContactID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textContactID.Size = New System.Drawing.Size(119, 22)

        Me.Controls.Add(Me.layoutManagerformeaMobileMaintenance)

        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaMobileMaintenance
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1

        Me.Name = "eaMobileMaintenanceFormUserControl"
        Me.Text = "eaMobileMaintenance"
        Me.AutoSize = True
        Me.AutoScroll = True

        AddHandler Me.Load, AddressOf eaMobileMaintenanceFormUserControl_Load
        Me.layoutManagerformeaMobileMaintenance.ResumeLayout(False)
        Me.layoutManagerformeaMobileMaintenance.PerformLayout()
        CType(Me.bindingSourceeaMobileMaintenance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMobileMaintenanceAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMobileMaintenanceNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textConditionID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textContactID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMobileMaintenanceDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected layoutManagerformeaMobileMaintenance As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents label1MobileMaintenanceAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMobileMaintenanceAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1MobileMaintenanceNotes As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMobileMaintenanceNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1MobileMaintenanceCompletionDate As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerMobileMaintenanceCompletionDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1ConditionID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textConditionID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1ContactID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textContactID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
