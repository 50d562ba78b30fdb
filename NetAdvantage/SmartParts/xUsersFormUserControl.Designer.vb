Namespace SmartParts
    Partial Class xUsersFormUserControl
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
        Private bindingSourcexUsers As System.Windows.Forms.BindingSource
        Protected layoutManagerformxUsers As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1UserName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1UserPassword As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textUserPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1UserIsActive As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents checkUserIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Protected WithEvents label1PrivilegeID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textPrivilegeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private components As System.ComponentModel.IContainer = Nothing

        'Required method for Designer support - do not modify
        'the contents of this method with the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim editorButtonxPrivilegesPrivilegeID As Infragistics.Win.UltraWinEditors.EditorButton
            Me.components = New System.ComponentModel.Container()
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
            Me.SetNullItem = New System.Windows.Forms.MenuItem()
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourcexUsers = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexUsers, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxUsers = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxUsers.SuspendLayout()
            Me.layoutManagerformxUsers.AutoSize = True
            Me.layoutManagerformxUsers.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxUsers.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxUsers.AutoScroll = False
            Me.layoutManagerformxUsers.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxUsers.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxUsers.ColumnCount = 2
            Me.layoutManagerformxUsers.RowCount = 5
            Me.layoutManagerformxUsers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxUsers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxUsers.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxUsers.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxUsers.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxUsers.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxUsers.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1UserName = New Infragistics.Win.Misc.UltraLabel()
            Me.textUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1UserPassword = New Infragistics.Win.Misc.UltraLabel()
            Me.textUserPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1UserIsActive = New Infragistics.Win.Misc.UltraLabel()
            Me.checkUserIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
            Me.label1PrivilegeID = New Infragistics.Win.Misc.UltraLabel()
            Me.textPrivilegeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            CType(Me.textUserName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textUserPassword, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.checkUserIsActive, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textPrivilegeID, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxUsersDataSet1 = New ZenlaRix.xUsersDataSet()
            CType(Me.dsxUsersDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexUsers
            '
            Me.dsxUsersDataSet1.DataSetName = "dsxUsers"
            Me.dsxUsersDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexUsers.DataSource = Me.dsxUsersDataSet1
            Me.bindingSourcexUsers.DataMember = "xUsers"
            '
            'label1UserName
            '
            Me.label1UserName.Location = New System.Drawing.Point(0, 0)
            Me.label1UserName.Name = "label1UserName"
            Me.label1UserName.TabIndex = 1
            Me.label1UserName.Tag = "labelUserName"
            Me.label1UserName.Text = "User Name:"
            Me.label1UserName.StyleSetName = "FieldUltraLabel"
            Me.label1UserName.AutoSize = True
            Me.label1UserName.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1UserName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1UserName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1UserName.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxUsers.Controls.Add(Me.label1UserName, 0, 0)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.label1UserName, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.label1UserName, 1)
            Me.label1UserName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1UserName.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1UserName.Size = New System.Drawing.Size(73, 23)
            '
            'textUserName
            '
            Me.textUserName.Location = New System.Drawing.Point(0, 0)
            Me.textUserName.Name = "textUserName"
            Me.textUserName.Tag = "UserName"
            Me.textUserName.TabIndex = 0
            Me.textUserName.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textUserName.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textUserName.ReadOnly = False
            Me.textUserName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexUsers, "UserName"))
            Me.textUserName.MaxLength = 50
            Me.layoutManagerformxUsers.Controls.Add(Me.textUserName, 1, 0)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.textUserName, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.textUserName, 1)
            Me.textUserName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textUserName.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textUserName.Size = New System.Drawing.Size(366, 22)
            '
            'label1UserPassword
            '
            Me.label1UserPassword.Location = New System.Drawing.Point(0, 0)
            Me.label1UserPassword.Name = "label1UserPassword"
            Me.label1UserPassword.TabIndex = 1
            Me.label1UserPassword.Tag = "labelUserPassword"
            Me.label1UserPassword.Text = "User Password:"
            Me.label1UserPassword.StyleSetName = "FieldUltraLabel"
            Me.label1UserPassword.AutoSize = True
            Me.label1UserPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1UserPassword.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1UserPassword.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1UserPassword.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxUsers.Controls.Add(Me.label1UserPassword, 0, 1)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.label1UserPassword, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.label1UserPassword, 1)
            Me.label1UserPassword.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1UserPassword.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1UserPassword.Size = New System.Drawing.Size(101, 23)
            '
            'textUserPassword
            '
            Me.textUserPassword.Location = New System.Drawing.Point(0, 0)
            Me.textUserPassword.Name = "textUserPassword"
            Me.textUserPassword.Tag = "UserPassword"
            Me.textUserPassword.TabIndex = 0
            Me.textUserPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textUserPassword.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textUserPassword.ReadOnly = False
            Me.textUserPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexUsers, "UserPassword"))
            Me.textUserPassword.MaxLength = 50
            Me.layoutManagerformxUsers.Controls.Add(Me.textUserPassword, 1, 1)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.textUserPassword, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.textUserPassword, 1)
            Me.textUserPassword.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textUserPassword.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textUserPassword.Size = New System.Drawing.Size(366, 22)
            '
            'label1UserIsActive
            '
            Me.label1UserIsActive.Location = New System.Drawing.Point(0, 0)
            Me.label1UserIsActive.Name = "label1UserIsActive"
            Me.label1UserIsActive.TabIndex = 1
            Me.label1UserIsActive.Tag = "labelUserIsActive"
            Me.label1UserIsActive.Text = "User Is Active:"
            Me.label1UserIsActive.StyleSetName = "FieldUltraLabel"
            Me.label1UserIsActive.AutoSize = True
            Me.label1UserIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1UserIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1UserIsActive.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1UserIsActive.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxUsers.Controls.Add(Me.label1UserIsActive, 0, 2)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.label1UserIsActive, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.label1UserIsActive, 1)
            Me.label1UserIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1UserIsActive.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1UserIsActive.Size = New System.Drawing.Size(108, 23)
            '
            'checkUserIsActive
            '
            Me.checkUserIsActive.Location = New System.Drawing.Point(0, 0)
            Me.checkUserIsActive.Name = "checkUserIsActive"
            Me.checkUserIsActive.Tag = "UserIsActive"
            Me.checkUserIsActive.TabIndex = 0
            Me.checkUserIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.checkUserIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.checkUserIsActive.Enabled = True
            Me.layoutManagerformxUsers.Controls.Add(Me.checkUserIsActive, 1, 2)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.checkUserIsActive, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.checkUserIsActive, 1)
            Me.checkUserIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.checkUserIsActive.MinimumSize = New System.Drawing.Size(13, 13)
            Me.checkUserIsActive.Size = New System.Drawing.Size(13, 13)
            '
            'label1PrivilegeID
            '
            Me.label1PrivilegeID.Location = New System.Drawing.Point(0, 0)
            Me.label1PrivilegeID.Name = "label1PrivilegeID"
            Me.label1PrivilegeID.TabIndex = 1
            Me.label1PrivilegeID.Tag = "labelPrivilegeID"
            Me.label1PrivilegeID.Text = "Privilege ID:"
            Me.label1PrivilegeID.StyleSetName = "FieldUltraLabel"
            Me.label1PrivilegeID.AutoSize = True
            Me.label1PrivilegeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1PrivilegeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1PrivilegeID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1PrivilegeID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxUsers.Controls.Add(Me.label1PrivilegeID, 0, 3)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.label1PrivilegeID, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.label1PrivilegeID, 1)
            Me.label1PrivilegeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1PrivilegeID.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1PrivilegeID.Size = New System.Drawing.Size(94, 23)
            '
            'textPrivilegeID
            '
            Me.textPrivilegeID.Location = New System.Drawing.Point(0, 0)
            Me.textPrivilegeID.Name = "textPrivilegeID"
            Me.textPrivilegeID.Tag = "PrivilegeID"
            Me.textPrivilegeID.TabIndex = 0
            Me.textPrivilegeID.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textPrivilegeID.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textPrivilegeID.ReadOnly = False
            Me.textPrivilegeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textPrivilegeID.Enter, AddressOf Me.numericEditor_Enter
            Me.textPrivilegeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourcexUsers, "PrivilegeID"))
            Me.textPrivilegeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textPrivilegeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButtonxPrivilegesPrivilegeID = New Infragistics.Win.UltraWinEditors.EditorButton
            editorButtonxPrivilegesPrivilegeID.Key = "editorButtonxPrivilegesPrivilegeID"
            editorButtonxPrivilegesPrivilegeID.Tag = "editorButtonxPrivilegesPrivilegeID"
            editorButtonxPrivilegesPrivilegeID.Text = "..."
            Me.textPrivilegeID.ButtonsRight.Add(editorButtonxPrivilegesPrivilegeID)
            AddHandler Me.textPrivilegeID.EditorButtonClick, AddressOf Me.CallPromptxPrivilegesPrivilegeID
            Me.layoutManagerformxUsers.Controls.Add(Me.textPrivilegeID, 1, 3)
            Me.layoutManagerformxUsers.SetColumnSpan(Me.textPrivilegeID, 1)
            Me.layoutManagerformxUsers.SetRowSpan(Me.textPrivilegeID, 1)
            Me.textPrivilegeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textPrivilegeID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textPrivilegeID.Size = New System.Drawing.Size(119, 22)
            '
            'xUsersFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxUsers)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexUsers
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xUsersFormUserControl
            '
            Me.Name = "xUsersFormUserControl"
            Me.Text = "xUsers"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xUsersFormUserControl_Load
            Me.layoutManagerformxUsers.ResumeLayout(False)
            Me.layoutManagerformxUsers.PerformLayout()
            CType(Me.bindingSourcexUsers, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textUserName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textUserPassword, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.checkUserIsActive, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textPrivilegeID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxUsersDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
