Namespace SmartParts
    Partial Class xCountriesFormUserControl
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
        Private bindingSourcexCountries As System.Windows.Forms.BindingSource
        Protected layoutManagerformxCountries As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1CountryName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCountryName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CountryCode As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCountryCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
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
            Me.bindingSourcexCountries = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexCountries, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxCountries = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxCountries.SuspendLayout()
            Me.layoutManagerformxCountries.AutoSize = True
            Me.layoutManagerformxCountries.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxCountries.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxCountries.AutoScroll = False
            Me.layoutManagerformxCountries.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxCountries.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxCountries.ColumnCount = 2
            Me.layoutManagerformxCountries.RowCount = 3
            Me.layoutManagerformxCountries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxCountries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxCountries.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCountries.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCountries.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1CountryName = New Infragistics.Win.Misc.UltraLabel()
            Me.textCountryName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CountryCode = New Infragistics.Win.Misc.UltraLabel()
            Me.textCountryCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            CType(Me.textCountryName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCountryCode, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxCountriesDataSet1 = New ZenlaRix.xCountriesDataSet()
            CType(Me.dsxCountriesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexCountries
            '
            Me.dsxCountriesDataSet1.DataSetName = "dsxCountries"
            Me.dsxCountriesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexCountries.DataSource = Me.dsxCountriesDataSet1
            Me.bindingSourcexCountries.DataMember = "xCountries"
            '
            'label1CountryName
            '
            Me.label1CountryName.Location = New System.Drawing.Point(0, 0)
            Me.label1CountryName.Name = "label1CountryName"
            Me.label1CountryName.TabIndex = 1
            Me.label1CountryName.Tag = "labelCountryName"
            Me.label1CountryName.Text = "Country Name:"
            Me.label1CountryName.StyleSetName = "FieldUltraLabel"
            Me.label1CountryName.AutoSize = True
            Me.label1CountryName.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CountryName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CountryName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CountryName.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCountries.Controls.Add(Me.label1CountryName, 0, 0)
            Me.layoutManagerformxCountries.SetColumnSpan(Me.label1CountryName, 1)
            Me.layoutManagerformxCountries.SetRowSpan(Me.label1CountryName, 1)
            Me.label1CountryName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CountryName.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CountryName.Size = New System.Drawing.Size(94, 23)
            '
            'textCountryName
            '
            Me.textCountryName.Location = New System.Drawing.Point(0, 0)
            Me.textCountryName.Name = "textCountryName"
            Me.textCountryName.Tag = "CountryName"
            Me.textCountryName.TabIndex = 0
            Me.textCountryName.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCountryName.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCountryName.ReadOnly = False
            Me.textCountryName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCountries, "CountryName"))
            Me.textCountryName.MaxLength = 50
            Me.layoutManagerformxCountries.Controls.Add(Me.textCountryName, 1, 0)
            Me.layoutManagerformxCountries.SetColumnSpan(Me.textCountryName, 1)
            Me.layoutManagerformxCountries.SetRowSpan(Me.textCountryName, 1)
            Me.textCountryName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCountryName.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCountryName.Size = New System.Drawing.Size(366, 22)
            '
            'label1CountryCode
            '
            Me.label1CountryCode.Location = New System.Drawing.Point(0, 0)
            Me.label1CountryCode.Name = "label1CountryCode"
            Me.label1CountryCode.TabIndex = 1
            Me.label1CountryCode.Tag = "labelCountryCode"
            Me.label1CountryCode.Text = "Country Code:"
            Me.label1CountryCode.StyleSetName = "FieldUltraLabel"
            Me.label1CountryCode.AutoSize = True
            Me.label1CountryCode.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CountryCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CountryCode.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CountryCode.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCountries.Controls.Add(Me.label1CountryCode, 0, 1)
            Me.layoutManagerformxCountries.SetColumnSpan(Me.label1CountryCode, 1)
            Me.layoutManagerformxCountries.SetRowSpan(Me.label1CountryCode, 1)
            Me.label1CountryCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CountryCode.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CountryCode.Size = New System.Drawing.Size(94, 23)
            '
            'textCountryCode
            '
            Me.textCountryCode.Location = New System.Drawing.Point(0, 0)
            Me.textCountryCode.Name = "textCountryCode"
            Me.textCountryCode.Tag = "CountryCode"
            Me.textCountryCode.TabIndex = 0
            Me.textCountryCode.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCountryCode.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCountryCode.ReadOnly = False
            Me.textCountryCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCountries, "CountryCode"))
            Me.textCountryCode.MaxLength = 50
            Me.layoutManagerformxCountries.Controls.Add(Me.textCountryCode, 1, 1)
            Me.layoutManagerformxCountries.SetColumnSpan(Me.textCountryCode, 1)
            Me.layoutManagerformxCountries.SetRowSpan(Me.textCountryCode, 1)
            Me.textCountryCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCountryCode.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCountryCode.Size = New System.Drawing.Size(366, 22)
            '
            'xCountriesFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxCountries)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexCountries
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xCountriesFormUserControl
            '
            Me.Name = "xCountriesFormUserControl"
            Me.Text = "xCountries"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xCountriesFormUserControl_Load
            Me.layoutManagerformxCountries.ResumeLayout(False)
            Me.layoutManagerformxCountries.PerformLayout()
            CType(Me.bindingSourcexCountries, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCountryName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCountryCode, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxCountriesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
