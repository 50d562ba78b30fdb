Namespace SmartParts
    Partial Class xDefaultsFormUserControl
        Inherits System.Windows.Forms.UserControl

        ''' <summary> 
        ''' Clean up any resources being used.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (Me.components Is Nothing) Then
                    Me.components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
        Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
        Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
        Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
        Private bindingSourcexDefaults As System.Windows.Forms.BindingSource
        Protected layoutManagerformxDefaults As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1DefaultKey As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textDefaultKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1DefaultValue As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textDefaultValue As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Private components As System.ComponentModel.IContainer = Nothing

        'Required method for Designer support - do not modify
        'the contents of this method with the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
            Me.SetNullItem = New System.Windows.Forms.MenuItem()
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourcexDefaults = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxDefaults = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxDefaults.SuspendLayout()
            Me.layoutManagerformxDefaults.AutoSize = True
            Me.layoutManagerformxDefaults.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxDefaults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxDefaults.AutoScroll = False
            Me.layoutManagerformxDefaults.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxDefaults.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxDefaults.ColumnCount = 2
            Me.layoutManagerformxDefaults.RowCount = 3
            Me.layoutManagerformxDefaults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxDefaults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxDefaults.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxDefaults.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxDefaults.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1DefaultKey = New Infragistics.Win.Misc.UltraLabel()
            Me.textDefaultKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1DefaultValue = New Infragistics.Win.Misc.UltraLabel()
            Me.textDefaultValue = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            CType(Me.textDefaultKey, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textDefaultValue, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxDefaultsDataSet1 = New ZenlaRix.xDefaultsDataSet()
            CType(Me.dsxDefaultsDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexDefaults
            '
            Me.dsxDefaultsDataSet1.DataSetName = "dsxDefaults"
            Me.dsxDefaultsDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexDefaults.DataSource = Me.dsxDefaultsDataSet1
            Me.bindingSourcexDefaults.DataMember = "xDefaults"
            '
            'label1DefaultKey
            '
            Me.label1DefaultKey.Location = New System.Drawing.Point(0, 0)
            Me.label1DefaultKey.Name = "label1DefaultKey"
            Me.label1DefaultKey.TabIndex = 1
            Me.label1DefaultKey.Tag = "labelDefaultKey"
            Me.label1DefaultKey.Text = "Default Key:"
            Me.label1DefaultKey.StyleSetName = "FieldUltraLabel"
            Me.label1DefaultKey.AutoSize = True
            Me.label1DefaultKey.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1DefaultKey.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1DefaultKey.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1DefaultKey.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxDefaults.Controls.Add(Me.label1DefaultKey, 0, 0)
            Me.layoutManagerformxDefaults.SetColumnSpan(Me.label1DefaultKey, 1)
            Me.layoutManagerformxDefaults.SetRowSpan(Me.label1DefaultKey, 1)
            Me.label1DefaultKey.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1DefaultKey.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1DefaultKey.Size = New System.Drawing.Size(87, 23)
            '
            'textDefaultKey
            '
            Me.textDefaultKey.Location = New System.Drawing.Point(0, 0)
            Me.textDefaultKey.Name = "textDefaultKey"
            Me.textDefaultKey.Tag = "DefaultKey"
            Me.textDefaultKey.TabIndex = 0
            Me.textDefaultKey.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textDefaultKey.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textDefaultKey.ReadOnly = False
            Me.textDefaultKey.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexDefaults, "DefaultKey"))
            Me.textDefaultKey.MaxLength = 50
            Me.layoutManagerformxDefaults.Controls.Add(Me.textDefaultKey, 1, 0)
            Me.layoutManagerformxDefaults.SetColumnSpan(Me.textDefaultKey, 1)
            Me.layoutManagerformxDefaults.SetRowSpan(Me.textDefaultKey, 1)
            Me.textDefaultKey.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textDefaultKey.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textDefaultKey.Size = New System.Drawing.Size(366, 22)
            '
            'label1DefaultValue
            '
            Me.label1DefaultValue.Location = New System.Drawing.Point(0, 0)
            Me.label1DefaultValue.Name = "label1DefaultValue"
            Me.label1DefaultValue.TabIndex = 1
            Me.label1DefaultValue.Tag = "labelDefaultValue"
            Me.label1DefaultValue.Text = "Default Value:"
            Me.label1DefaultValue.StyleSetName = "FieldUltraLabel"
            Me.label1DefaultValue.AutoSize = True
            Me.label1DefaultValue.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1DefaultValue.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1DefaultValue.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1DefaultValue.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxDefaults.Controls.Add(Me.label1DefaultValue, 0, 1)
            Me.layoutManagerformxDefaults.SetColumnSpan(Me.label1DefaultValue, 1)
            Me.layoutManagerformxDefaults.SetRowSpan(Me.label1DefaultValue, 1)
            Me.label1DefaultValue.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1DefaultValue.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1DefaultValue.Size = New System.Drawing.Size(101, 23)
            '
            'textDefaultValue
            '
            Me.textDefaultValue.Location = New System.Drawing.Point(0, 0)
            Me.textDefaultValue.Name = "textDefaultValue"
            Me.textDefaultValue.Tag = "DefaultValue"
            Me.textDefaultValue.TabIndex = 0
            Me.textDefaultValue.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textDefaultValue.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textDefaultValue.ReadOnly = False
            Me.textDefaultValue.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexDefaults, "DefaultValue"))
            Me.textDefaultValue.Multiline = True
            Me.textDefaultValue.MaxLength = 250
            Me.layoutManagerformxDefaults.Controls.Add(Me.textDefaultValue, 1, 1)
            Me.layoutManagerformxDefaults.SetColumnSpan(Me.textDefaultValue, 1)
            Me.layoutManagerformxDefaults.SetRowSpan(Me.textDefaultValue, 1)
            Me.textDefaultValue.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textDefaultValue.MinimumSize = New System.Drawing.Size(576, 66)
            Me.textDefaultValue.Size = New System.Drawing.Size(576, 66)
            '
            'xDefaultsFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxDefaults)
            '
            'SetNullItem
            '
            Me.SetNullItem.Index = 0
            Me.SetNullItem.Text = "Set Null"
            AddHandler SetNullItem.Click, AddressOf SetNullItem_Click
            AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
            Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
            '
            'errorProvider1
            '
            Me.errorProvider1.DataSource = Me.bindingSourcexDefaults
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xDefaultsFormUserControl
            '
            Me.Name = "xDefaultsFormUserControl"
            Me.Text = "xDefaults"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xDefaultsFormUserControl_Load
            Me.layoutManagerformxDefaults.ResumeLayout(False)
            Me.layoutManagerformxDefaults.PerformLayout()
            CType(Me.bindingSourcexDefaults, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textDefaultKey, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textDefaultValue, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxDefaultsDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
