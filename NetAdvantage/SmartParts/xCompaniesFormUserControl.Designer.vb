Namespace SmartParts
    Partial Class xCompaniesFormUserControl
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
        Private bindingSourcexCompanies As System.Windows.Forms.BindingSource
        Protected layoutManagerformxCompanies As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1CompanyName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CompanyCode As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CompanyABN As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyABN As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CompanyDate As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents datePickerCompanyDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Protected WithEvents label1CompanyIsActive As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents checkCompanyIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Protected WithEvents label1CompanyNote As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyNote As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CompanyWebsite As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyWebsite As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CompanyTypeID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private components As System.ComponentModel.IContainer = Nothing

        'Required method for Designer support - do not modify
        'the contents of this method with the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim editorButtonxCompanyTypesCompanyTypeID As Infragistics.Win.UltraWinEditors.EditorButton
            Me.components = New System.ComponentModel.Container()
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
            Me.SetNullItem = New System.Windows.Forms.MenuItem()
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourcexCompanies = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxCompanies = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxCompanies.SuspendLayout()
            Me.layoutManagerformxCompanies.AutoSize = True
            Me.layoutManagerformxCompanies.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxCompanies.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxCompanies.AutoScroll = False
            Me.layoutManagerformxCompanies.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxCompanies.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxCompanies.ColumnCount = 2
            Me.layoutManagerformxCompanies.RowCount = 9
            Me.layoutManagerformxCompanies.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxCompanies.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanies.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1CompanyName = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CompanyCode = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CompanyABN = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyABN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CompanyDate = New Infragistics.Win.Misc.UltraLabel()
            Me.datePickerCompanyDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
            Me.label1CompanyIsActive = New Infragistics.Win.Misc.UltraLabel()
            Me.checkCompanyIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.label1CompanyNote = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyNote = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CompanyWebsite = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyWebsite = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CompanyTypeID = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            CType(Me.textCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCompanyCode, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCompanyABN, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.datePickerCompanyDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.checkCompanyIsActive, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCompanyNote, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCompanyWebsite, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCompanyTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxCompaniesDataSet1 = New ZenlaRix.xCompaniesDataSet()
            CType(Me.dsxCompaniesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexCompanies
            '
            Me.dsxCompaniesDataSet1.DataSetName = "dsxCompanies"
            Me.dsxCompaniesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexCompanies.DataSource = Me.dsxCompaniesDataSet1
            Me.bindingSourcexCompanies.DataMember = "xCompanies"
            '
            'label1CompanyName
            '
            Me.label1CompanyName.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyName.Name = "label1CompanyName"
            Me.label1CompanyName.TabIndex = 1
            Me.label1CompanyName.Tag = "labelCompanyName"
            Me.label1CompanyName.Text = "Company Name:"
            Me.label1CompanyName.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyName.AutoSize = True
            Me.label1CompanyName.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyName.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyName, 0, 0)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyName, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyName, 1)
            Me.label1CompanyName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyName.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyName.Size = New System.Drawing.Size(94, 23)
            '
            'textCompanyName
            '
            Me.textCompanyName.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyName.Name = "textCompanyName"
            Me.textCompanyName.Tag = "CompanyName"
            Me.textCompanyName.TabIndex = 0
            Me.textCompanyName.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyName.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyName.ReadOnly = False
            Me.textCompanyName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCompanies, "CompanyName"))
            Me.textCompanyName.MaxLength = 50
            Me.layoutManagerformxCompanies.Controls.Add(Me.textCompanyName, 1, 0)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.textCompanyName, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.textCompanyName, 1)
            Me.textCompanyName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyName.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCompanyName.Size = New System.Drawing.Size(366, 22)
            '
            'label1CompanyCode
            '
            Me.label1CompanyCode.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyCode.Name = "label1CompanyCode"
            Me.label1CompanyCode.TabIndex = 1
            Me.label1CompanyCode.Tag = "labelCompanyCode"
            Me.label1CompanyCode.Text = "Company Code:"
            Me.label1CompanyCode.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyCode.AutoSize = True
            Me.label1CompanyCode.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyCode.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyCode.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyCode, 0, 1)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyCode, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyCode, 1)
            Me.label1CompanyCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyCode.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyCode.Size = New System.Drawing.Size(94, 23)
            '
            'textCompanyCode
            '
            Me.textCompanyCode.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyCode.Name = "textCompanyCode"
            Me.textCompanyCode.Tag = "CompanyCode"
            Me.textCompanyCode.TabIndex = 0
            Me.textCompanyCode.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyCode.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyCode.ReadOnly = False
            Me.textCompanyCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCompanies, "CompanyCode"))
            Me.textCompanyCode.MaxLength = 50
            Me.layoutManagerformxCompanies.Controls.Add(Me.textCompanyCode, 1, 1)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.textCompanyCode, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.textCompanyCode, 1)
            Me.textCompanyCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyCode.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCompanyCode.Size = New System.Drawing.Size(366, 22)
            '
            'label1CompanyABN
            '
            Me.label1CompanyABN.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyABN.Name = "label1CompanyABN"
            Me.label1CompanyABN.TabIndex = 1
            Me.label1CompanyABN.Tag = "labelCompanyABN"
            Me.label1CompanyABN.Text = "Company ABN:"
            Me.label1CompanyABN.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyABN.AutoSize = True
            Me.label1CompanyABN.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyABN.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyABN.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyABN.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyABN, 0, 2)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyABN, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyABN, 1)
            Me.label1CompanyABN.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyABN.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyABN.Size = New System.Drawing.Size(87, 23)
            '
            'textCompanyABN
            '
            Me.textCompanyABN.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyABN.Name = "textCompanyABN"
            Me.textCompanyABN.Tag = "CompanyABN"
            Me.textCompanyABN.TabIndex = 0
            Me.textCompanyABN.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyABN.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyABN.ReadOnly = False
            Me.textCompanyABN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCompanies, "CompanyABN"))
            Me.textCompanyABN.MaxLength = 50
            Me.layoutManagerformxCompanies.Controls.Add(Me.textCompanyABN, 1, 2)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.textCompanyABN, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.textCompanyABN, 1)
            Me.textCompanyABN.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyABN.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCompanyABN.Size = New System.Drawing.Size(366, 22)
            '
            'label1CompanyDate
            '
            Me.label1CompanyDate.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyDate.Name = "label1CompanyDate"
            Me.label1CompanyDate.TabIndex = 1
            Me.label1CompanyDate.Tag = "labelCompanyDate"
            Me.label1CompanyDate.Text = "Company Date:"
            Me.label1CompanyDate.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyDate.AutoSize = True
            Me.label1CompanyDate.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyDate.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyDate.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyDate, 0, 3)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyDate, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyDate, 1)
            Me.label1CompanyDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyDate.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyDate.Size = New System.Drawing.Size(94, 23)
            '
            'datePickerCompanyDate
            '
            Me.datePickerCompanyDate.Location = New System.Drawing.Point(0, 0)
            Me.datePickerCompanyDate.Name = "datePickerCompanyDate"
            Me.datePickerCompanyDate.Tag = "CompanyDate"
            Me.datePickerCompanyDate.TabIndex = 0
            Me.datePickerCompanyDate.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.datePickerCompanyDate.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.datePickerCompanyDate.Enabled = True
            Me.layoutManagerformxCompanies.Controls.Add(Me.datePickerCompanyDate, 1, 3)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.datePickerCompanyDate, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.datePickerCompanyDate, 1)
            Me.datePickerCompanyDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.datePickerCompanyDate.MinimumSize = New System.Drawing.Size(100, 22)
            Me.datePickerCompanyDate.Size = New System.Drawing.Size(100, 22)
            '
            'label1CompanyIsActive
            '
            Me.label1CompanyIsActive.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyIsActive.Name = "label1CompanyIsActive"
            Me.label1CompanyIsActive.TabIndex = 1
            Me.label1CompanyIsActive.Tag = "labelCompanyIsActive"
            Me.label1CompanyIsActive.Text = "Company Is Active:"
            Me.label1CompanyIsActive.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyIsActive.AutoSize = True
            Me.label1CompanyIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyIsActive.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyIsActive.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyIsActive, 0, 4)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyIsActive, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyIsActive, 1)
            Me.label1CompanyIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyIsActive.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyIsActive.Size = New System.Drawing.Size(129, 23)
            '
            'checkCompanyIsActive
            '
            Me.checkCompanyIsActive.Location = New System.Drawing.Point(0, 0)
            Me.checkCompanyIsActive.Name = "checkCompanyIsActive"
            Me.checkCompanyIsActive.Tag = "CompanyIsActive"
            Me.checkCompanyIsActive.TabIndex = 0
            Me.checkCompanyIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.checkCompanyIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.checkCompanyIsActive.Enabled = True
            Me.layoutManagerformxCompanies.Controls.Add(Me.checkCompanyIsActive, 1, 4)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.checkCompanyIsActive, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.checkCompanyIsActive, 1)
            Me.checkCompanyIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.checkCompanyIsActive.MinimumSize = New System.Drawing.Size(13, 13)
            Me.checkCompanyIsActive.Size = New System.Drawing.Size(13, 13)
            '
            'label1CompanyNote
            '
            Me.label1CompanyNote.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyNote.Name = "label1CompanyNote"
            Me.label1CompanyNote.TabIndex = 1
            Me.label1CompanyNote.Tag = "labelCompanyNote"
            Me.label1CompanyNote.Text = "Company Note:"
            Me.label1CompanyNote.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyNote.AutoSize = True
            Me.label1CompanyNote.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyNote.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyNote.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyNote.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyNote, 0, 5)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyNote, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyNote, 1)
            Me.label1CompanyNote.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyNote.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyNote.Size = New System.Drawing.Size(94, 23)
            '
            'textCompanyNote
            '
            Me.textCompanyNote.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyNote.Name = "textCompanyNote"
            Me.textCompanyNote.Tag = "CompanyNote"
            Me.textCompanyNote.TabIndex = 0
            Me.textCompanyNote.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyNote.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyNote.ReadOnly = False
            Me.textCompanyNote.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCompanies, "CompanyNote"))
            Me.textCompanyNote.Multiline = True
            Me.textCompanyNote.MaxLength = 250
            Me.layoutManagerformxCompanies.Controls.Add(Me.textCompanyNote, 1, 5)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.textCompanyNote, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.textCompanyNote, 1)
            Me.textCompanyNote.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyNote.MinimumSize = New System.Drawing.Size(576, 66)
            Me.textCompanyNote.Size = New System.Drawing.Size(576, 66)
            '
            'label1CompanyWebsite
            '
            Me.label1CompanyWebsite.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyWebsite.Name = "label1CompanyWebsite"
            Me.label1CompanyWebsite.TabIndex = 1
            Me.label1CompanyWebsite.Tag = "labelCompanyWebsite"
            Me.label1CompanyWebsite.Text = "Company Website:"
            Me.label1CompanyWebsite.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyWebsite.AutoSize = True
            Me.label1CompanyWebsite.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyWebsite.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyWebsite.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyWebsite.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyWebsite, 0, 6)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyWebsite, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyWebsite, 1)
            Me.label1CompanyWebsite.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyWebsite.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyWebsite.Size = New System.Drawing.Size(115, 23)
            '
            'textCompanyWebsite
            '
            Me.textCompanyWebsite.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyWebsite.Name = "textCompanyWebsite"
            Me.textCompanyWebsite.Tag = "CompanyWebsite"
            Me.textCompanyWebsite.TabIndex = 0
            Me.textCompanyWebsite.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyWebsite.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyWebsite.ReadOnly = False
            Me.textCompanyWebsite.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCompanies, "CompanyWebsite"))
            Me.textCompanyWebsite.MaxLength = 50
            Me.layoutManagerformxCompanies.Controls.Add(Me.textCompanyWebsite, 1, 6)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.textCompanyWebsite, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.textCompanyWebsite, 1)
            Me.textCompanyWebsite.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyWebsite.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCompanyWebsite.Size = New System.Drawing.Size(366, 22)
            '
            'label1CompanyTypeID
            '
            Me.label1CompanyTypeID.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyTypeID.Name = "label1CompanyTypeID"
            Me.label1CompanyTypeID.TabIndex = 1
            Me.label1CompanyTypeID.Tag = "labelCompanyTypeID"
            Me.label1CompanyTypeID.Text = "Company Type ID:"
            Me.label1CompanyTypeID.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyTypeID.AutoSize = True
            Me.label1CompanyTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyTypeID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyTypeID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanies.Controls.Add(Me.label1CompanyTypeID, 0, 7)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.label1CompanyTypeID, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.label1CompanyTypeID, 1)
            Me.label1CompanyTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyTypeID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyTypeID.Size = New System.Drawing.Size(115, 23)
            '
            'textCompanyTypeID
            '
            Me.textCompanyTypeID.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyTypeID.Name = "textCompanyTypeID"
            Me.textCompanyTypeID.Tag = "CompanyTypeID"
            Me.textCompanyTypeID.TabIndex = 0
            Me.textCompanyTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyTypeID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyTypeID.ReadOnly = False
            Me.textCompanyTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textCompanyTypeID.Enter, AddressOf Me.numericEditor_Enter
            Me.textCompanyTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexCompanies, "CompanyTypeID"))
            Me.textCompanyTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textCompanyTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxCompanyTypesCompanyTypeID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxCompanyTypesCompanyTypeID.Key = "editorButtonxCompanyTypesCompanyTypeID"
            editorButtonxCompanyTypesCompanyTypeID.Tag = "editorButtonxCompanyTypesCompanyTypeID"
            editorButtonxCompanyTypesCompanyTypeID.Text = "..."
            Me.textCompanyTypeID.ButtonsRight.Add(editorButtonxCompanyTypesCompanyTypeID)
            AddHandler Me.textCompanyTypeID.EditorButtonClick, AddressOf Me.CallPromptxCompanyTypesCompanyTypeID
            Me.layoutManagerformxCompanies.Controls.Add(Me.textCompanyTypeID, 1, 7)
            Me.layoutManagerformxCompanies.SetColumnSpan(Me.textCompanyTypeID, 1)
            Me.layoutManagerformxCompanies.SetRowSpan(Me.textCompanyTypeID, 1)
            Me.textCompanyTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyTypeID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textCompanyTypeID.Size = New System.Drawing.Size(119, 22)
            '
            'xCompaniesFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxCompanies)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexCompanies
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xCompaniesFormUserControl
            '
            Me.Name = "xCompaniesFormUserControl"
            Me.Text = "xCompanies"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xCompaniesFormUserControl_Load
            Me.layoutManagerformxCompanies.ResumeLayout(False)
            Me.layoutManagerformxCompanies.PerformLayout()
            CType(Me.bindingSourcexCompanies, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyCode, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyABN, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.datePickerCompanyDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.checkCompanyIsActive, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyNote, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyWebsite, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyTypeID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxCompaniesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
