Namespace SmartParts
Partial Class eaDepreciationClassFormUserControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaDepreciationClass As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaDepreciationClass As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1DepreciationClassName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationClassName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1DepreciationClassMethodID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationClassMethodID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1DepreciationClassPercentage As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationClassPercentage As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1DepreciationClassYears As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationClassYears As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1DepreciationClassMonths As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDepreciationClassMonths As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDepreciationClassFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SetNullItem = New System.Windows.Forms.MenuItem()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaDepreciationClass = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaDepreciationClass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaDepreciationClass = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaDepreciationClass.SuspendLayout()
        '
        'layoutManagerform
        '
        Me.layoutManagerformeaDepreciationClass.AutoSize = True
        Me.layoutManagerformeaDepreciationClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaDepreciationClass.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaDepreciationClass.AutoScroll = False
        Me.layoutManagerformeaDepreciationClass.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaDepreciationClass.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaDepreciationClass.ColumnCount = 2
        Me.layoutManagerformeaDepreciationClass.RowCount = 6
        Me.layoutManagerformeaDepreciationClass.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaDepreciationClass.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaDepreciationClass.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDepreciationClass.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDepreciationClass.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDepreciationClass.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDepreciationClass.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDepreciationClass.RowStyles.Add(New System.Windows.Forms.RowStyle())

        Me.label1DepreciationClassName = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationClassName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1DepreciationClassMethodID = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationClassMethodID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.label1DepreciationClassPercentage = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationClassPercentage = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.label1DepreciationClassYears = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationClassYears = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.label1DepreciationClassMonths = New Infragistics.Win.Misc.UltraLabel
        Me.textDepreciationClassMonths = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        CType(Me.textDepreciationClassName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationClassMethodID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationClassPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationClassYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDepreciationClassMonths, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaDepreciationClassDataSet1 = New ZenlaRix.eaDepreciationClassDataSet()
        CType(Me.dseaDepreciationClassDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dseaDepreciationClassDataSet1.DataSetName = "dseaDepreciationClass"
        Me.dseaDepreciationClassDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.bindingSourceeaDepreciationClass.DataSource = Me.dseaDepreciationClassDataSet1
        Me.bindingSourceeaDepreciationClass.DataMember = "eaDepreciationClass"
        CType(Me.bindingSourceeaDepreciationClass, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1DepreciationClassName
        '
        Me.label1DepreciationClassName.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationClassName.Name = "label1DepreciationClassName"
        Me.label1DepreciationClassName.TabIndex = 1
        Me.label1DepreciationClassName.Tag = "labelDepreciationClassName"
        Me.label1DepreciationClassName.Text = "Depreciation Class Name:"

        Me.label1DepreciationClassName.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationClassName.AutoSize = True

        Me.label1DepreciationClassName.Anchor = System.Windows.Forms.AnchorStyles.Left

        Me.label1DepreciationClassName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationClassName.Appearance.ForeColor = Color.Black
        Me.label1DepreciationClassName.BackColor = Color.Transparent
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.label1DepreciationClassName, 0, 0)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.label1DepreciationClassName, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.label1DepreciationClassName, 1)
        Me.label1DepreciationClassName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationClassName.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationClassName.Size = New System.Drawing.Size(174, 23)
        '
        'textDepreciationClassName
        '
        Me.textDepreciationClassName.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationClassName.Name = "textDepreciationClassName"
        Me.textDepreciationClassName.Tag = "DepreciationClassName"
        Me.textDepreciationClassName.TabIndex = 0


        Me.textDepreciationClassName.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textDepreciationClassName.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationClassName.ReadOnly = False
        Me.textDepreciationClassName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaDepreciationClass, "DepreciationClassName"))
        Me.textDepreciationClassName.MaxLength = 50
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.textDepreciationClassName, 1, 0)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.textDepreciationClassName, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.textDepreciationClassName, 1)
        Me.textDepreciationClassName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationClassName.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textDepreciationClassName.Size = New System.Drawing.Size(366, 22)
        '
        'label1DepreciationClassMethodID
        '
        Me.label1DepreciationClassMethodID.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationClassMethodID.Name = "label1DepreciationClassMethodID"
        Me.label1DepreciationClassMethodID.TabIndex = 1
        Me.label1DepreciationClassMethodID.Tag = "labelDepreciationClassMethodID"
        Me.label1DepreciationClassMethodID.Text = "Depreciation Class Method ID:"

        Me.label1DepreciationClassMethodID.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationClassMethodID.AutoSize = True

        Me.label1DepreciationClassMethodID.Anchor = System.Windows.Forms.AnchorStyles.Left

        Me.label1DepreciationClassMethodID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationClassMethodID.Appearance.ForeColor = Color.Black
        Me.label1DepreciationClassMethodID.BackColor = Color.Transparent
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.label1DepreciationClassMethodID, 0, 1)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.label1DepreciationClassMethodID, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.label1DepreciationClassMethodID, 1)
        Me.label1DepreciationClassMethodID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationClassMethodID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationClassMethodID.Size = New System.Drawing.Size(203, 23)
        '
        'textDepreciationClassMethodID
        '
        Me.textDepreciationClassMethodID.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationClassMethodID.Name = "textDepreciationClassMethodID"
        Me.textDepreciationClassMethodID.Tag = "DepreciationClassMethodID"
        Me.textDepreciationClassMethodID.TabIndex = 0


        Me.textDepreciationClassMethodID.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textDepreciationClassMethodID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationClassMethodID.ReadOnly = False
        Me.textDepreciationClassMethodID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationClassMethodID.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationClassMethodID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciationClass, "DepreciationClassMethodID"))
        Me.textDepreciationClassMethodID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textDepreciationClassMethodID.MaxValue = New Decimal(-1, -1, -1, False, CType(0, Byte))
        Me.textDepreciationClassMethodID.MinValue = New Decimal(-1, -1, -1, True, CType(0, Byte))
        Me.textDepreciationClassMethodID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        EditorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton()
        EditorButton1.Key = "editorButtoneaDepreciationClassMethodDepreciationClassMethodID"
        EditorButton1.Tag = "editorButtoneaDepreciationClassMethodDepreciationClassMethodID"
        EditorButton1.Text = "..."
        Me.textDepreciationClassMethodID.ButtonsRight.Add(EditorButton1)
        AddHandler Me.textDepreciationClassMethodID.EditorButtonClick, AddressOf Me.CallPrompteaDepreciationClassMethodDepreciationClassMethodID
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.textDepreciationClassMethodID, 1, 1)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.textDepreciationClassMethodID, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.textDepreciationClassMethodID, 1)
        Me.textDepreciationClassMethodID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationClassMethodID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textDepreciationClassMethodID.Size = New System.Drawing.Size(119, 22)
        '
        'label1DepreciationClassPercentage
        '
        Me.label1DepreciationClassPercentage.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationClassPercentage.Name = "label1DepreciationClassPercentage"
        Me.label1DepreciationClassPercentage.TabIndex = 1
        Me.label1DepreciationClassPercentage.Tag = "labelDepreciationClassPercentage"
        Me.label1DepreciationClassPercentage.Text = "Depreciation Class Percentage:"

        Me.label1DepreciationClassPercentage.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationClassPercentage.AutoSize = True

        Me.label1DepreciationClassPercentage.Anchor = System.Windows.Forms.AnchorStyles.Left

        Me.label1DepreciationClassPercentage.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationClassPercentage.Appearance.ForeColor = Color.Black
        Me.label1DepreciationClassPercentage.BackColor = Color.Transparent
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.label1DepreciationClassPercentage, 0, 2)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.label1DepreciationClassPercentage, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.label1DepreciationClassPercentage, 1)
        Me.label1DepreciationClassPercentage.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationClassPercentage.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationClassPercentage.Size = New System.Drawing.Size(208, 23)
        '
        'textDepreciationClassPercentage
        '
        Me.textDepreciationClassPercentage.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationClassPercentage.Name = "textDepreciationClassPercentage"
        Me.textDepreciationClassPercentage.Tag = "DepreciationClassPercentage"
        Me.textDepreciationClassPercentage.TabIndex = 0


        Me.textDepreciationClassPercentage.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textDepreciationClassPercentage.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationClassPercentage.ReadOnly = False
        Me.textDepreciationClassPercentage.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationClassPercentage.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationClassPercentage.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciationClass, "DepreciationClassPercentage"))
        Me.textDepreciationClassPercentage.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textDepreciationClassPercentage.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.textDepreciationClassPercentage, 1, 2)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.textDepreciationClassPercentage, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.textDepreciationClassPercentage, 1)
        Me.textDepreciationClassPercentage.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationClassPercentage.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textDepreciationClassPercentage.Size = New System.Drawing.Size(51, 22)
        '
        'label1DepreciationClassYears
        '
        Me.label1DepreciationClassYears.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationClassYears.Name = "label1DepreciationClassYears"
        Me.label1DepreciationClassYears.TabIndex = 1
        Me.label1DepreciationClassYears.Tag = "labelDepreciationClassYears"
        Me.label1DepreciationClassYears.Text = "Depreciation Class Years:"

        Me.label1DepreciationClassYears.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationClassYears.AutoSize = True

        Me.label1DepreciationClassYears.Anchor = System.Windows.Forms.AnchorStyles.Left

        Me.label1DepreciationClassYears.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationClassYears.Appearance.ForeColor = Color.Black
        Me.label1DepreciationClassYears.BackColor = Color.Transparent
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.label1DepreciationClassYears, 0, 3)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.label1DepreciationClassYears, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.label1DepreciationClassYears, 1)
        Me.label1DepreciationClassYears.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationClassYears.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationClassYears.Size = New System.Drawing.Size(172, 23)
        '
        'textDepreciationClassYears
        '
        Me.textDepreciationClassYears.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationClassYears.Name = "textDepreciationClassYears"
        Me.textDepreciationClassYears.Tag = "DepreciationClassYears"
        Me.textDepreciationClassYears.TabIndex = 0


        Me.textDepreciationClassYears.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textDepreciationClassYears.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationClassYears.ReadOnly = False
        Me.textDepreciationClassYears.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationClassYears.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationClassYears.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciationClass, "DepreciationClassYears"))
        Me.textDepreciationClassYears.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textDepreciationClassYears.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.textDepreciationClassYears, 1, 3)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.textDepreciationClassYears, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.textDepreciationClassYears, 1)
        Me.textDepreciationClassYears.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationClassYears.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textDepreciationClassYears.Size = New System.Drawing.Size(51, 22)
        '
        'label1DepreciationClassMonths
        '
        Me.label1DepreciationClassMonths.Location = New System.Drawing.Point(0, 0)
        Me.label1DepreciationClassMonths.Name = "label1DepreciationClassMonths"
        Me.label1DepreciationClassMonths.TabIndex = 1
        Me.label1DepreciationClassMonths.Tag = "labelDepreciationClassMonths"
        Me.label1DepreciationClassMonths.Text = "Depreciation Class Months:"

        Me.label1DepreciationClassMonths.StyleSetName = "FieldUltraLabel"
        Me.label1DepreciationClassMonths.AutoSize = True

        Me.label1DepreciationClassMonths.Anchor = System.Windows.Forms.AnchorStyles.Left

        Me.label1DepreciationClassMonths.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DepreciationClassMonths.Appearance.ForeColor = Color.Black
        Me.label1DepreciationClassMonths.BackColor = Color.Transparent
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.label1DepreciationClassMonths, 0, 4)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.label1DepreciationClassMonths, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.label1DepreciationClassMonths, 1)
        Me.label1DepreciationClassMonths.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DepreciationClassMonths.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DepreciationClassMonths.Size = New System.Drawing.Size(184, 23)
        '
        'textDepreciationClassMonths
        '
        Me.textDepreciationClassMonths.Location = New System.Drawing.Point(0, 0)
        Me.textDepreciationClassMonths.Name = "textDepreciationClassMonths"
        Me.textDepreciationClassMonths.Tag = "DepreciationClassMonths"
        Me.textDepreciationClassMonths.TabIndex = 0


        Me.textDepreciationClassMonths.Anchor = System.Windows.Forms.AnchorStyles.Left

        AddHandler Me.textDepreciationClassMonths.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textDepreciationClassMonths.ReadOnly = False
        Me.textDepreciationClassMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDepreciationClassMonths.Enter, AddressOf Me.numericEditor_Enter
        Me.textDepreciationClassMonths.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDepreciationClass, "DepreciationClassMonths"))
        Me.textDepreciationClassMonths.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textDepreciationClassMonths.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaDepreciationClass.Controls.Add(Me.textDepreciationClassMonths, 1, 4)

        Me.layoutManagerformeaDepreciationClass.SetColumnSpan(Me.textDepreciationClassMonths, 1)
        Me.layoutManagerformeaDepreciationClass.SetRowSpan(Me.textDepreciationClassMonths, 1)
        Me.textDepreciationClassMonths.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDepreciationClassMonths.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textDepreciationClassMonths.Size = New System.Drawing.Size(51, 22)
        '
        'eaDepreciationClassFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaDepreciationClass)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaDepreciationClass
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaDepreciationClassFormUserControl"
        Me.Text = "eaDepreciationClass"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaDepreciationClassFormUserControl_Load
        Me.layoutManagerformeaDepreciationClass.ResumeLayout(False)
        Me.layoutManagerformeaDepreciationClass.PerformLayout()
        CType(Me.bindingSourceeaDepreciationClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationClassName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationClassMethodID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationClassPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationClassYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDepreciationClassMonths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaDepreciationClassDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
