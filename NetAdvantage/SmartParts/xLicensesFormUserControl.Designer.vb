Namespace SmartParts
    Partial Class xLicensesFormUserControl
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
        Private bindingSourcexLicenses As System.Windows.Forms.BindingSource
        Protected layoutManagerformxLicenses As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1LicenseKey As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textLicenseKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1LicenseValue As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textLicenseValue As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1LicenseDate As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents datePickerLicenseDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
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
            Me.bindingSourcexLicenses = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexLicenses, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxLicenses = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxLicenses.SuspendLayout()
            Me.layoutManagerformxLicenses.AutoSize = True
            Me.layoutManagerformxLicenses.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxLicenses.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxLicenses.AutoScroll = False
            Me.layoutManagerformxLicenses.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxLicenses.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxLicenses.ColumnCount = 2
            Me.layoutManagerformxLicenses.RowCount = 4
            Me.layoutManagerformxLicenses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxLicenses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxLicenses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxLicenses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxLicenses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxLicenses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1LicenseKey = New Infragistics.Win.Misc.UltraLabel()
            Me.textLicenseKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1LicenseValue = New Infragistics.Win.Misc.UltraLabel()
            Me.textLicenseValue = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1LicenseDate = New Infragistics.Win.Misc.UltraLabel()
            Me.datePickerLicenseDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
            CType(Me.textLicenseKey, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textLicenseValue, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.datePickerLicenseDate, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxLicensesDataSet1 = New ZenlaRix.xLicensesDataSet()
            CType(Me.dsxLicensesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexLicenses
            '
            Me.dsxLicensesDataSet1.DataSetName = "dsxLicenses"
            Me.dsxLicensesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexLicenses.DataSource = Me.dsxLicensesDataSet1
            Me.bindingSourcexLicenses.DataMember = "xLicenses"
            '
            'label1LicenseKey
            '
            Me.label1LicenseKey.Location = New System.Drawing.Point(0, 0)
            Me.label1LicenseKey.Name = "label1LicenseKey"
            Me.label1LicenseKey.TabIndex = 1
            Me.label1LicenseKey.Tag = "labelLicenseKey"
            Me.label1LicenseKey.Text = "License Key:"
            Me.label1LicenseKey.StyleSetName = "FieldUltraLabel"
            Me.label1LicenseKey.AutoSize = True
            Me.label1LicenseKey.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1LicenseKey.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1LicenseKey.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1LicenseKey.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxLicenses.Controls.Add(Me.label1LicenseKey, 0, 0)
            Me.layoutManagerformxLicenses.SetColumnSpan(Me.label1LicenseKey, 1)
            Me.layoutManagerformxLicenses.SetRowSpan(Me.label1LicenseKey, 1)
            Me.label1LicenseKey.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1LicenseKey.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1LicenseKey.Size = New System.Drawing.Size(87, 23)
            '
            'textLicenseKey
            '
            Me.textLicenseKey.Location = New System.Drawing.Point(0, 0)
            Me.textLicenseKey.Name = "textLicenseKey"
            Me.textLicenseKey.Tag = "LicenseKey"
            Me.textLicenseKey.TabIndex = 0
            Me.textLicenseKey.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textLicenseKey.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textLicenseKey.ReadOnly = False
            Me.textLicenseKey.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexLicenses, "LicenseKey"))
            Me.textLicenseKey.MaxLength = 50
            Me.layoutManagerformxLicenses.Controls.Add(Me.textLicenseKey, 1, 0)
            Me.layoutManagerformxLicenses.SetColumnSpan(Me.textLicenseKey, 1)
            Me.layoutManagerformxLicenses.SetRowSpan(Me.textLicenseKey, 1)
            Me.textLicenseKey.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textLicenseKey.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textLicenseKey.Size = New System.Drawing.Size(366, 22)
            '
            'label1LicenseValue
            '
            Me.label1LicenseValue.Location = New System.Drawing.Point(0, 0)
            Me.label1LicenseValue.Name = "label1LicenseValue"
            Me.label1LicenseValue.TabIndex = 1
            Me.label1LicenseValue.Tag = "labelLicenseValue"
            Me.label1LicenseValue.Text = "License Value:"
            Me.label1LicenseValue.StyleSetName = "FieldUltraLabel"
            Me.label1LicenseValue.AutoSize = True
            Me.label1LicenseValue.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1LicenseValue.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1LicenseValue.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1LicenseValue.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxLicenses.Controls.Add(Me.label1LicenseValue, 0, 1)
            Me.layoutManagerformxLicenses.SetColumnSpan(Me.label1LicenseValue, 1)
            Me.layoutManagerformxLicenses.SetRowSpan(Me.label1LicenseValue, 1)
            Me.label1LicenseValue.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1LicenseValue.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1LicenseValue.Size = New System.Drawing.Size(101, 23)
            '
            'textLicenseValue
            '
            Me.textLicenseValue.Location = New System.Drawing.Point(0, 0)
            Me.textLicenseValue.Name = "textLicenseValue"
            Me.textLicenseValue.Tag = "LicenseValue"
            Me.textLicenseValue.TabIndex = 0
            Me.textLicenseValue.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textLicenseValue.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textLicenseValue.ReadOnly = False
            Me.textLicenseValue.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexLicenses, "LicenseValue"))
            Me.textLicenseValue.Multiline = True
            Me.textLicenseValue.MaxLength = 250
            Me.layoutManagerformxLicenses.Controls.Add(Me.textLicenseValue, 1, 1)
            Me.layoutManagerformxLicenses.SetColumnSpan(Me.textLicenseValue, 1)
            Me.layoutManagerformxLicenses.SetRowSpan(Me.textLicenseValue, 1)
            Me.textLicenseValue.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textLicenseValue.MinimumSize = New System.Drawing.Size(576, 66)
            Me.textLicenseValue.Size = New System.Drawing.Size(576, 66)
            '
            'label1LicenseDate
            '
            Me.label1LicenseDate.Location = New System.Drawing.Point(0, 0)
            Me.label1LicenseDate.Name = "label1LicenseDate"
            Me.label1LicenseDate.TabIndex = 1
            Me.label1LicenseDate.Tag = "labelLicenseDate"
            Me.label1LicenseDate.Text = "License Date:"
            Me.label1LicenseDate.StyleSetName = "FieldUltraLabel"
            Me.label1LicenseDate.AutoSize = True
            Me.label1LicenseDate.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1LicenseDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1LicenseDate.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1LicenseDate.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxLicenses.Controls.Add(Me.label1LicenseDate, 0, 2)
            Me.layoutManagerformxLicenses.SetColumnSpan(Me.label1LicenseDate, 1)
            Me.layoutManagerformxLicenses.SetRowSpan(Me.label1LicenseDate, 1)
            Me.label1LicenseDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1LicenseDate.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1LicenseDate.Size = New System.Drawing.Size(94, 23)
            '
            'datePickerLicenseDate
            '
            Me.datePickerLicenseDate.Location = New System.Drawing.Point(0, 0)
            Me.datePickerLicenseDate.Name = "datePickerLicenseDate"
            Me.datePickerLicenseDate.Tag = "LicenseDate"
            Me.datePickerLicenseDate.TabIndex = 0
            Me.datePickerLicenseDate.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.datePickerLicenseDate.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.datePickerLicenseDate.Enabled = True
            Me.layoutManagerformxLicenses.Controls.Add(Me.datePickerLicenseDate, 1, 2)
            Me.layoutManagerformxLicenses.SetColumnSpan(Me.datePickerLicenseDate, 1)
            Me.layoutManagerformxLicenses.SetRowSpan(Me.datePickerLicenseDate, 1)
            Me.datePickerLicenseDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.datePickerLicenseDate.MinimumSize = New System.Drawing.Size(100, 22)
            Me.datePickerLicenseDate.Size = New System.Drawing.Size(100, 22)
            '
            'xLicensesFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxLicenses)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexLicenses
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xLicensesFormUserControl
            '
            Me.Name = "xLicensesFormUserControl"
            Me.Text = "xLicenses"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xLicensesFormUserControl_Load
            Me.layoutManagerformxLicenses.ResumeLayout(False)
            Me.layoutManagerformxLicenses.PerformLayout()
            CType(Me.bindingSourcexLicenses, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textLicenseKey, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textLicenseValue, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.datePickerLicenseDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxLicensesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
