Namespace SmartParts
    Partial Class xCompanyTypesFormUserControl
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
        Private bindingSourcexCompanyTypes As System.Windows.Forms.BindingSource
        Protected layoutManagerformxCompanyTypes As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1CompanyTypeName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textCompanyTypeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1CompanyTypeShow As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents checkCompanyTypeShow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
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
            Me.bindingSourcexCompanyTypes = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexCompanyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxCompanyTypes = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxCompanyTypes.SuspendLayout()
            Me.layoutManagerformxCompanyTypes.AutoSize = True
            Me.layoutManagerformxCompanyTypes.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxCompanyTypes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxCompanyTypes.AutoScroll = False
            Me.layoutManagerformxCompanyTypes.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxCompanyTypes.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxCompanyTypes.ColumnCount = 2
            Me.layoutManagerformxCompanyTypes.RowCount = 3
            Me.layoutManagerformxCompanyTypes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxCompanyTypes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxCompanyTypes.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanyTypes.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxCompanyTypes.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1CompanyTypeName = New Infragistics.Win.Misc.UltraLabel()
            Me.textCompanyTypeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1CompanyTypeShow = New Infragistics.Win.Misc.UltraLabel()
            Me.checkCompanyTypeShow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            CType(Me.textCompanyTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.checkCompanyTypeShow, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxCompanyTypesDataSet1 = New ZenlaRix.xCompanyTypesDataSet()
            CType(Me.dsxCompanyTypesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexCompanyTypes
            '
            Me.dsxCompanyTypesDataSet1.DataSetName = "dsxCompanyTypes"
            Me.dsxCompanyTypesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexCompanyTypes.DataSource = Me.dsxCompanyTypesDataSet1
            Me.bindingSourcexCompanyTypes.DataMember = "xCompanyTypes"
            '
            'label1CompanyTypeName
            '
            Me.label1CompanyTypeName.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyTypeName.Name = "label1CompanyTypeName"
            Me.label1CompanyTypeName.TabIndex = 1
            Me.label1CompanyTypeName.Tag = "labelCompanyTypeName"
            Me.label1CompanyTypeName.Text = "Company Type Name:"
            Me.label1CompanyTypeName.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyTypeName.AutoSize = True
            Me.label1CompanyTypeName.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyTypeName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyTypeName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyTypeName.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanyTypes.Controls.Add(Me.label1CompanyTypeName, 0, 0)
            Me.layoutManagerformxCompanyTypes.SetColumnSpan(Me.label1CompanyTypeName, 1)
            Me.layoutManagerformxCompanyTypes.SetRowSpan(Me.label1CompanyTypeName, 1)
            Me.label1CompanyTypeName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyTypeName.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyTypeName.Size = New System.Drawing.Size(129, 23)
            '
            'textCompanyTypeName
            '
            Me.textCompanyTypeName.Location = New System.Drawing.Point(0, 0)
            Me.textCompanyTypeName.Name = "textCompanyTypeName"
            Me.textCompanyTypeName.Tag = "CompanyTypeName"
            Me.textCompanyTypeName.TabIndex = 0
            Me.textCompanyTypeName.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textCompanyTypeName.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textCompanyTypeName.ReadOnly = False
            Me.textCompanyTypeName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexCompanyTypes, "CompanyTypeName"))
            Me.textCompanyTypeName.MaxLength = 50
            Me.layoutManagerformxCompanyTypes.Controls.Add(Me.textCompanyTypeName, 1, 0)
            Me.layoutManagerformxCompanyTypes.SetColumnSpan(Me.textCompanyTypeName, 1)
            Me.layoutManagerformxCompanyTypes.SetRowSpan(Me.textCompanyTypeName, 1)
            Me.textCompanyTypeName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textCompanyTypeName.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textCompanyTypeName.Size = New System.Drawing.Size(366, 22)
            '
            'label1CompanyTypeShow
            '
            Me.label1CompanyTypeShow.Location = New System.Drawing.Point(0, 0)
            Me.label1CompanyTypeShow.Name = "label1CompanyTypeShow"
            Me.label1CompanyTypeShow.TabIndex = 1
            Me.label1CompanyTypeShow.Tag = "labelCompanyTypeShow"
            Me.label1CompanyTypeShow.Text = "Company Type Show:"
            Me.label1CompanyTypeShow.StyleSetName = "FieldUltraLabel"
            Me.label1CompanyTypeShow.AutoSize = True
            Me.label1CompanyTypeShow.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1CompanyTypeShow.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1CompanyTypeShow.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1CompanyTypeShow.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxCompanyTypes.Controls.Add(Me.label1CompanyTypeShow, 0, 1)
            Me.layoutManagerformxCompanyTypes.SetColumnSpan(Me.label1CompanyTypeShow, 1)
            Me.layoutManagerformxCompanyTypes.SetRowSpan(Me.label1CompanyTypeShow, 1)
            Me.label1CompanyTypeShow.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1CompanyTypeShow.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1CompanyTypeShow.Size = New System.Drawing.Size(129, 23)
            '
            'checkCompanyTypeShow
            '
            Me.checkCompanyTypeShow.Location = New System.Drawing.Point(0, 0)
            Me.checkCompanyTypeShow.Name = "checkCompanyTypeShow"
            Me.checkCompanyTypeShow.Tag = "CompanyTypeShow"
            Me.checkCompanyTypeShow.TabIndex = 0
            Me.checkCompanyTypeShow.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.checkCompanyTypeShow.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.checkCompanyTypeShow.Enabled = True
            Me.layoutManagerformxCompanyTypes.Controls.Add(Me.checkCompanyTypeShow, 1, 1)
            Me.layoutManagerformxCompanyTypes.SetColumnSpan(Me.checkCompanyTypeShow, 1)
            Me.layoutManagerformxCompanyTypes.SetRowSpan(Me.checkCompanyTypeShow, 1)
            Me.checkCompanyTypeShow.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.checkCompanyTypeShow.MinimumSize = New System.Drawing.Size(13, 13)
            Me.checkCompanyTypeShow.Size = New System.Drawing.Size(13, 13)
            '
            'xCompanyTypesFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxCompanyTypes)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexCompanyTypes
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xCompanyTypesFormUserControl
            '
            Me.Name = "xCompanyTypesFormUserControl"
            Me.Text = "xCompanyTypes"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xCompanyTypesFormUserControl_Load
            Me.layoutManagerformxCompanyTypes.ResumeLayout(False)
            Me.layoutManagerformxCompanyTypes.PerformLayout()
            CType(Me.bindingSourcexCompanyTypes, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textCompanyTypeName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.checkCompanyTypeShow, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxCompanyTypesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
