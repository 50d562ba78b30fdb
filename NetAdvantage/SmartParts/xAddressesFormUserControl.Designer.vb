Namespace SmartParts
    Partial Class xAddressesFormUserControl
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
        Private bindingSourcexAddresses As System.Windows.Forms.BindingSource
        Protected layoutManagerformxAddresses As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1AddressTypeID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textAddressTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1CompanyID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1AddressLine1 As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textAddressLine1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1AddressLine2 As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textAddressLine2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1SuburbID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textSuburbID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1StateID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textStateID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1PostcodeID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textPostcodeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1CountryID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCountryID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private components As System.ComponentModel.IContainer = Nothing

        'Required method for Designer support - do not modify
        'the contents of this method with the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim editorButtonxAddressTypesAddressTypeID As Infragistics.Win.UltraWinEditors.EditorButton
            Dim editorButtonxSuburbsSuburbID As Infragistics.Win.UltraWinEditors.EditorButton
            Dim editorButtonxStatesStateID As Infragistics.Win.UltraWinEditors.EditorButton
            Dim editorButtonxPostcodesPostcodeID As Infragistics.Win.UltraWinEditors.EditorButton
            Dim editorButtonxCountriesCountryID As Infragistics.Win.UltraWinEditors.EditorButton
            Dim editorButtonxCompaniesCompanyID As Infragistics.Win.UltraWinEditors.EditorButton
            Me.components = New System.ComponentModel.Container()
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
            Me.SetNullItem = New System.Windows.Forms.MenuItem()
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourcexAddresses = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxAddresses = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxAddresses.SuspendLayout()
            Me.layoutManagerformxAddresses.AutoSize = True
            Me.layoutManagerformxAddresses.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxAddresses.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxAddresses.AutoScroll = False
            Me.layoutManagerformxAddresses.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxAddresses.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxAddresses.ColumnCount = 2
            Me.layoutManagerformxAddresses.RowCount = 9
            Me.layoutManagerformxAddresses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxAddresses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1AddressTypeID = New Infragistics.Win.Misc.UltraLabel()
            Me.textAddressTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.label1CompanyID = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.label1AddressLine1 = New Infragistics.Win.Misc.UltraLabel()
            Me.textAddressLine1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1AddressLine2 = New Infragistics.Win.Misc.UltraLabel()
            Me.textAddressLine2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1SuburbID = New Infragistics.Win.Misc.UltraLabel()
            Me.textSuburbID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.label1StateID = New Infragistics.Win.Misc.UltraLabel()
            Me.textStateID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.label1PostcodeID = New Infragistics.Win.Misc.UltraLabel()
            Me.textPostcodeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.label1CountryID = New Infragistics.Win.Misc.UltraLabel()
            Me.textCountryID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            CType(Me.textAddressTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCompanyID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textAddressLine1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textAddressLine2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textSuburbID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textStateID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textPostcodeID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textCountryID, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxAddressesDataSet1 = New ZenlaRix.xAddressesDataSet()
            CType(Me.dsxAddressesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexAddresses
            '
            Me.dsxAddressesDataSet1.DataSetName = "dsxAddresses"
            Me.dsxAddressesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexAddresses.DataSource = Me.dsxAddressesDataSet1
            Me.bindingSourcexAddresses.DataMember = "xAddresses"
            '
            'label1AddressTypeID
            '
            Me.label1AddressTypeID.Location = New System.Drawing.Point(0, 0)
            Me.label1AddressTypeID.Name = "label1AddressTypeID"
            Me.label1AddressTypeID.TabIndex = 1
            Me.label1AddressTypeID.Tag = "labelAddressTypeID"
            Me.label1AddressTypeID.Text = "Address Type ID:"
            Me.label1AddressTypeID.StyleSetName = "FieldUltraLabel"
            Me.label1AddressTypeID.AutoSize = True
            Me.label1AddressTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1AddressTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1AddressTypeID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1AddressTypeID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1AddressTypeID, 0, 0)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1AddressTypeID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1AddressTypeID, 1)
            Me.label1AddressTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1AddressTypeID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1AddressTypeID.Size = New System.Drawing.Size(115, 23)
            '
            'textAddressTypeID
            '
            Me.textAddressTypeID.Location = New System.Drawing.Point(0, 0)
            Me.textAddressTypeID.Name = "textAddressTypeID"
            Me.textAddressTypeID.Tag = "AddressTypeID"
            Me.textAddressTypeID.TabIndex = 0
            Me.textAddressTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textAddressTypeID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textAddressTypeID.ReadOnly = False
            Me.textAddressTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textAddressTypeID.Enter, AddressOf Me.numericEditor_Enter
            Me.textAddressTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAddresses, "AddressTypeID"))
            Me.textAddressTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textAddressTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxAddressTypesAddressTypeID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxAddressTypesAddressTypeID.Key = "editorButtonxAddressTypesAddressTypeID"
            editorButtonxAddressTypesAddressTypeID.Tag = "editorButtonxAddressTypesAddressTypeID"
            editorButtonxAddressTypesAddressTypeID.Text = "..."
            Me.textAddressTypeID.ButtonsRight.Add(editorButtonxAddressTypesAddressTypeID)
            AddHandler Me.textAddressTypeID.EditorButtonClick, AddressOf Me.CallPromptxAddressTypesAddressTypeID
            Me.layoutManagerformxAddresses.Controls.Add(Me.textAddressTypeID, 1, 0)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textAddressTypeID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textAddressTypeID, 1)
            Me.textAddressTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textAddressTypeID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textAddressTypeID.Size = New System.Drawing.Size(119, 22)
            '
            'label1CompanyID
            '
            Me.label1CompanyID.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyID.Name = "label1CompanyID"
            Me.label1CompanyID.TabIndex = 1
            Me.label1CompanyID.Tag = "labelCompanyID"
            Me.label1CompanyID.Text = "Company ID:"
            Me.label1CompanyID.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyID.AutoSize = True
            Me.label1CompanyID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1CompanyID, 0, 1)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1CompanyID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1CompanyID, 1)
            Me.label1CompanyID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyID.Size = New System.Drawing.Size(80, 23)
            '
            'textCompanyID
            '
            Me.textCompanyID.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyID.Name = "textCompanyID"
            Me.textCompanyID.Tag = "CompanyID"
            Me.textCompanyID.TabIndex = 0
            Me.textCompanyID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyID.ReadOnly = False
            Me.textCompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textCompanyID.Enter, AddressOf Me.numericEditor_Enter
            Me.textCompanyID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAddresses, "CompanyID"))
            Me.textCompanyID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textCompanyID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxCompaniesCompanyID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxCompaniesCompanyID.Key = "editorButtonxCompaniesCompanyID"
            editorButtonxCompaniesCompanyID.Tag = "editorButtonxCompaniesCompanyID"
            editorButtonxCompaniesCompanyID.Text = "..."
            Me.textCompanyID.ButtonsRight.Add(editorButtonxCompaniesCompanyID)
            AddHandler Me.textCompanyID.EditorButtonClick, AddressOf Me.CallPromptxCompaniesCompanyID
            Me.layoutManagerformxAddresses.Controls.Add(Me.textCompanyID, 1, 1)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textCompanyID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textCompanyID, 1)
            Me.textCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textCompanyID.Size = New System.Drawing.Size(119, 22)
            '
            'label1AddressLine1
            '
            Me.label1AddressLine1.Location = New System.Drawing.Point(0, 0)
            Me.label1AddressLine1.Name = "label1AddressLine1"
            Me.label1AddressLine1.TabIndex = 1
            Me.label1AddressLine1.Tag = "labelAddressLine1"
            Me.label1AddressLine1.Text = "Address Line1:"
            Me.label1AddressLine1.StyleSetName = "FieldUltraLabel"
            Me.label1AddressLine1.AutoSize = True
            Me.label1AddressLine1.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1AddressLine1.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1AddressLine1.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1AddressLine1.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1AddressLine1, 0, 2)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1AddressLine1, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1AddressLine1, 1)
            Me.label1AddressLine1.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1AddressLine1.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1AddressLine1.Size = New System.Drawing.Size(101, 23)
            '
            'textAddressLine1
            '
            Me.textAddressLine1.Location = New System.Drawing.Point(0, 0)
            Me.textAddressLine1.Name = "textAddressLine1"
            Me.textAddressLine1.Tag = "AddressLine1"
            Me.textAddressLine1.TabIndex = 0
            Me.textAddressLine1.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textAddressLine1.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textAddressLine1.ReadOnly = False
            Me.textAddressLine1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexAddresses, "AddressLine1"))
            Me.textAddressLine1.MaxLength = 50
            Me.layoutManagerformxAddresses.Controls.Add(Me.textAddressLine1, 1, 2)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textAddressLine1, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textAddressLine1, 1)
            Me.textAddressLine1.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textAddressLine1.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textAddressLine1.Size = New System.Drawing.Size(366, 22)
            '
            'label1AddressLine2
            '
            Me.label1AddressLine2.Location = New System.Drawing.Point(0, 0)
            Me.label1AddressLine2.Name = "label1AddressLine2"
            Me.label1AddressLine2.TabIndex = 1
            Me.label1AddressLine2.Tag = "labelAddressLine2"
            Me.label1AddressLine2.Text = "Address Line2:"
            Me.label1AddressLine2.StyleSetName = "FieldUltraLabel"
            Me.label1AddressLine2.AutoSize = True
            Me.label1AddressLine2.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1AddressLine2.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1AddressLine2.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1AddressLine2.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1AddressLine2, 0, 3)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1AddressLine2, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1AddressLine2, 1)
            Me.label1AddressLine2.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1AddressLine2.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1AddressLine2.Size = New System.Drawing.Size(101, 23)
            '
            'textAddressLine2
            '
            Me.textAddressLine2.Location = New System.Drawing.Point(0, 0)
            Me.textAddressLine2.Name = "textAddressLine2"
            Me.textAddressLine2.Tag = "AddressLine2"
            Me.textAddressLine2.TabIndex = 0
            Me.textAddressLine2.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textAddressLine2.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textAddressLine2.ReadOnly = False
            Me.textAddressLine2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexAddresses, "AddressLine2"))
            Me.textAddressLine2.MaxLength = 50
            Me.layoutManagerformxAddresses.Controls.Add(Me.textAddressLine2, 1, 3)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textAddressLine2, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textAddressLine2, 1)
            Me.textAddressLine2.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textAddressLine2.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textAddressLine2.Size = New System.Drawing.Size(366, 22)
            '
            'label1SuburbID
            '
            Me.label1SuburbID.Location = New System.Drawing.Point(0, 0)
            Me.label1SuburbID.Name = "label1SuburbID"
            Me.label1SuburbID.TabIndex = 1
            Me.label1SuburbID.Tag = "labelSuburbID"
            Me.label1SuburbID.Text = "Suburb ID:"
            Me.label1SuburbID.StyleSetName = "FieldUltraLabel"
            Me.label1SuburbID.AutoSize = True
            Me.label1SuburbID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1SuburbID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1SuburbID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1SuburbID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1SuburbID, 0, 4)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1SuburbID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1SuburbID, 1)
            Me.label1SuburbID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1SuburbID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1SuburbID.Size = New System.Drawing.Size(73, 23)
            '
            'textSuburbID
            '
            Me.textSuburbID.Location = New System.Drawing.Point(0, 0)
            Me.textSuburbID.Name = "textSuburbID"
            Me.textSuburbID.Tag = "SuburbID"
            Me.textSuburbID.TabIndex = 0
            Me.textSuburbID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textSuburbID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textSuburbID.ReadOnly = False
            Me.textSuburbID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textSuburbID.Enter, AddressOf Me.numericEditor_Enter
            Me.textSuburbID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAddresses, "SuburbID"))
            Me.textSuburbID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textSuburbID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxSuburbsSuburbID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxSuburbsSuburbID.Key = "editorButtonxSuburbsSuburbID"
            editorButtonxSuburbsSuburbID.Tag = "editorButtonxSuburbsSuburbID"
            editorButtonxSuburbsSuburbID.Text = "..."
            Me.textSuburbID.ButtonsRight.Add(editorButtonxSuburbsSuburbID)
            AddHandler Me.textSuburbID.EditorButtonClick, AddressOf Me.CallPromptxSuburbsSuburbID
            Me.layoutManagerformxAddresses.Controls.Add(Me.textSuburbID, 1, 4)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textSuburbID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textSuburbID, 1)
            Me.textSuburbID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textSuburbID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textSuburbID.Size = New System.Drawing.Size(119, 22)
            '
            'label1StateID
            '
            Me.label1StateID.Location = New System.Drawing.Point(0, 0)
            Me.label1StateID.Name = "label1StateID"
            Me.label1StateID.TabIndex = 1
            Me.label1StateID.Tag = "labelStateID"
            Me.label1StateID.Text = "State ID:"
            Me.label1StateID.StyleSetName = "FieldUltraLabel"
            Me.label1StateID.AutoSize = True
            Me.label1StateID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1StateID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1StateID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1StateID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1StateID, 0, 5)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1StateID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1StateID, 1)
            Me.label1StateID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1StateID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1StateID.Size = New System.Drawing.Size(66, 23)
            '
            'textStateID
            '
            Me.textStateID.Location = New System.Drawing.Point(0, 0)
            Me.textStateID.Name = "textStateID"
            Me.textStateID.Tag = "StateID"
            Me.textStateID.TabIndex = 0
            Me.textStateID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textStateID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textStateID.ReadOnly = False
            Me.textStateID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textStateID.Enter, AddressOf Me.numericEditor_Enter
            Me.textStateID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAddresses, "StateID"))
            Me.textStateID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textStateID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxStatesStateID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxStatesStateID.Key = "editorButtonxStatesStateID"
            editorButtonxStatesStateID.Tag = "editorButtonxStatesStateID"
            editorButtonxStatesStateID.Text = "..."
            Me.textStateID.ButtonsRight.Add(editorButtonxStatesStateID)
            AddHandler Me.textStateID.EditorButtonClick, AddressOf Me.CallPromptxStatesStateID
            Me.layoutManagerformxAddresses.Controls.Add(Me.textStateID, 1, 5)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textStateID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textStateID, 1)
            Me.textStateID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textStateID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textStateID.Size = New System.Drawing.Size(119, 22)
            '
            'label1PostcodeID
            '
            Me.label1PostcodeID.Location = New System.Drawing.Point(0, 0)
            Me.label1PostcodeID.Name = "label1PostcodeID"
            Me.label1PostcodeID.TabIndex = 1
            Me.label1PostcodeID.Tag = "labelPostcodeID"
            Me.label1PostcodeID.Text = "Postcode ID:"
            Me.label1PostcodeID.StyleSetName = "FieldUltraLabel"
            Me.label1PostcodeID.AutoSize = True
            Me.label1PostcodeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1PostcodeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1PostcodeID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1PostcodeID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1PostcodeID, 0, 6)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1PostcodeID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1PostcodeID, 1)
            Me.label1PostcodeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1PostcodeID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1PostcodeID.Size = New System.Drawing.Size(87, 23)
            '
            'textPostcodeID
            '
            Me.textPostcodeID.Location = New System.Drawing.Point(0, 0)
            Me.textPostcodeID.Name = "textPostcodeID"
            Me.textPostcodeID.Tag = "PostcodeID"
            Me.textPostcodeID.TabIndex = 0
            Me.textPostcodeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textPostcodeID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textPostcodeID.ReadOnly = False
            Me.textPostcodeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textPostcodeID.Enter, AddressOf Me.numericEditor_Enter
            Me.textPostcodeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAddresses, "PostcodeID"))
            Me.textPostcodeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textPostcodeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxPostcodesPostcodeID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxPostcodesPostcodeID.Key = "editorButtonxPostcodesPostcodeID"
            editorButtonxPostcodesPostcodeID.Tag = "editorButtonxPostcodesPostcodeID"
            editorButtonxPostcodesPostcodeID.Text = "..."
            Me.textPostcodeID.ButtonsRight.Add(editorButtonxPostcodesPostcodeID)
            AddHandler Me.textPostcodeID.EditorButtonClick, AddressOf Me.CallPromptxPostcodesPostcodeID
            Me.layoutManagerformxAddresses.Controls.Add(Me.textPostcodeID, 1, 6)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textPostcodeID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textPostcodeID, 1)
            Me.textPostcodeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textPostcodeID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textPostcodeID.Size = New System.Drawing.Size(119, 22)
            '
            'label1CountryID
            '
            Me.label1CountryID.Location = New System.Drawing.Point(0, 0)
            Me.label1CountryID.Name = "label1CountryID"
            Me.label1CountryID.TabIndex = 1
            Me.label1CountryID.Tag = "labelCountryID"
            Me.label1CountryID.Text = "Country ID:"
            Me.label1CountryID.StyleSetName = "FieldUltraLabel"
            Me.label1CountryID.AutoSize = True
            Me.label1CountryID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CountryID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CountryID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CountryID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxAddresses.Controls.Add(Me.label1CountryID, 0, 7)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1CountryID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.label1CountryID, 1)
            Me.label1CountryID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CountryID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CountryID.Size = New System.Drawing.Size(80, 23)
            '
            'textCountryID
            '
            Me.textCountryID.Location = New System.Drawing.Point(0, 0)
            Me.textCountryID.Name = "textCountryID"
            Me.textCountryID.Tag = "CountryID"
            Me.textCountryID.TabIndex = 0
            Me.textCountryID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCountryID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCountryID.ReadOnly = False
            Me.textCountryID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textCountryID.Enter, AddressOf Me.numericEditor_Enter
            Me.textCountryID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexAddresses, "CountryID"))
            Me.textCountryID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textCountryID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxCountriesCountryID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxCountriesCountryID.Key = "editorButtonxCountriesCountryID"
            editorButtonxCountriesCountryID.Tag = "editorButtonxCountriesCountryID"
            editorButtonxCountriesCountryID.Text = "..."
            Me.textCountryID.ButtonsRight.Add(editorButtonxCountriesCountryID)
            AddHandler Me.textCountryID.EditorButtonClick, AddressOf Me.CallPromptxCountriesCountryID
            Me.layoutManagerformxAddresses.Controls.Add(Me.textCountryID, 1, 7)
            Me.layoutManagerformxAddresses.SetColumnSpan(Me.textCountryID, 1)
            Me.layoutManagerformxAddresses.SetRowSpan(Me.textCountryID, 1)
            Me.textCountryID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCountryID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textCountryID.Size = New System.Drawing.Size(119, 22)
            '
            'xAddressesFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxAddresses)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexAddresses
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xAddressesFormUserControl
            '
            Me.Name = "xAddressesFormUserControl"
            Me.Text = "xAddresses"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xAddressesFormUserControl_Load
            Me.layoutManagerformxAddresses.ResumeLayout(False)
            Me.layoutManagerformxAddresses.PerformLayout()
            CType(Me.bindingSourcexAddresses, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textAddressTypeID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textAddressLine1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textAddressLine2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textSuburbID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textStateID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textPostcodeID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCountryID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxAddressesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
