Imports DeKlarit.Resources
Imports ZenlaRix

Namespace SmartParts

    Partial Class eaConditionFormUserControl
        Inherits System.Windows.Forms.UserControl

        Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
        Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As System.Windows.Forms.ToolTip

        Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
        Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

        Private bindingSourceeaCondition As BindingSource
        Protected layoutManagerformeaCondition As TableLayoutPanel

        Private dseaConditionDataSet1 As eaConditionDataSet

        'Generic components
        Protected WithEvents label1ConditionDescription As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textConditionDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1ConditionIsActive As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents checkConditionIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaConditionFormUserControl))
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu
            Me.SetNullItem = New System.Windows.Forms.MenuItem
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(components)
            Me.bindingSourceeaCondition = New BindingSource(Me.components)
            CType(bindingSourceeaCondition, ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformeaCondition = New TableLayoutPanel()
            Me.layoutManagerformeaCondition.SuspendLayout()

            layoutManagerformeaCondition.AutoSize = True
            layoutManagerformeaCondition.Dock = DockStyle.Fill
            layoutManagerformeaCondition.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            layoutManagerformeaCondition.AutoScroll = False
            layoutManagerformeaCondition.Location = New System.Drawing.Point(0, 0)
            layoutManagerformeaCondition.Size = New System.Drawing.Size(0, 0)
            layoutManagerformeaCondition.ColumnCount = 2
            layoutManagerformeaCondition.RowCount = 3

            layoutManagerformeaCondition.ColumnStyles.Add(New ColumnStyle())
            layoutManagerformeaCondition.ColumnStyles.Add(New ColumnStyle())
            layoutManagerformeaCondition.RowStyles.Add(New RowStyle())
            layoutManagerformeaCondition.RowStyles.Add(New RowStyle())
            layoutManagerformeaCondition.RowStyles.Add(New RowStyle())

            Me.label1ConditionDescription = New Infragistics.Win.Misc.UltraLabel
            Me.textConditionDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.label1ConditionIsActive = New Infragistics.Win.Misc.UltraLabel
            Me.checkConditionIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
            CType(Me.textConditionDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dseaConditionDataSet1 = New eaConditionDataSet
            CType(Me.dseaConditionDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()

            '
            'dseaConditionDataSet1
            '
            Me.dseaConditionDataSet1.DataSetName = "dseaCondition"
            Me.dseaConditionDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            '
            'bindingSourceeaCondition
            '
            bindingSourceeaCondition.DataSource = dseaConditionDataSet1
            bindingSourceeaCondition.DataMember = "eaCondition"
            '
            CType(bindingSourceeaCondition, ComponentModel.ISupportInitialize).BeginInit()
            '
            'label1ConditionDescription
            '
            Me.label1ConditionDescription.Location = New System.Drawing.Point(0, 0)
            Me.label1ConditionDescription.Name = "label1ConditionDescription"
            Me.label1ConditionDescription.TabIndex = 1
            Me.label1ConditionDescription.Tag = "labelConditionDescription"
            Me.label1ConditionDescription.Text = StringResources.eaConditionConditionDescriptionDescription
            Me.label1ConditionDescription.StyleSetName = "FieldUltraLabel"
            Me.label1ConditionDescription.AutoSize = True
            Me.label1ConditionDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1ConditionDescription.Anchor = AnchorStyles.Left
            Me.label1ConditionDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1ConditionDescription.Appearance.ForeColor = Color.Black
            Me.label1ConditionDescription.BackColor = Color.Transparent
            layoutManagerformeaCondition.Controls.Add(Me.label1ConditionDescription, 0, 0)
            layoutManagerformeaCondition.SetColumnSpan(Me.label1ConditionDescription, 1)
            layoutManagerformeaCondition.SetRowSpan(Me.label1ConditionDescription, 1)
            Me.label1ConditionDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1ConditionDescription.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1ConditionDescription.Size = New System.Drawing.Size(153, 23)
            '
            'textConditionDescription
            '
            Me.textConditionDescription.Location = New System.Drawing.Point(0, 0)
            Me.textConditionDescription.Name = "textConditionDescription"
            Me.textConditionDescription.Tag = "ConditionDescription"
            Me.textConditionDescription.TabIndex = 0
            Me.textConditionDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.textConditionDescription.Anchor = AnchorStyles.Left
            AddHandler Me.textConditionDescription.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textConditionDescription.ReadOnly = False
            Me.textConditionDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaCondition, "ConditionDescription"))
            Me.textConditionDescription.MaxLength = 50
            layoutManagerformeaCondition.Controls.Add(Me.textConditionDescription, 1, 0)
            layoutManagerformeaCondition.SetColumnSpan(Me.textConditionDescription, 1)
            layoutManagerformeaCondition.SetRowSpan(Me.textConditionDescription, 1)
            Me.textConditionDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textConditionDescription.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textConditionDescription.Size = New System.Drawing.Size(366, 22)
            '
            'label1ConditionIsActive
            '
            Me.label1ConditionIsActive.Location = New System.Drawing.Point(0, 0)
            Me.label1ConditionIsActive.Name = "label1ConditionIsActive"
            Me.label1ConditionIsActive.TabIndex = 1
            Me.label1ConditionIsActive.Tag = "labelConditionIsActive"
            Me.label1ConditionIsActive.Text = StringResources.eaConditionConditionIsActiveDescription
            Me.label1ConditionIsActive.StyleSetName = "FieldUltraLabel"
            Me.label1ConditionIsActive.AutoSize = True
            Me.label1ConditionIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1ConditionIsActive.Anchor = AnchorStyles.Left
            Me.label1ConditionIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1ConditionIsActive.Appearance.ForeColor = Color.Black
            Me.label1ConditionIsActive.BackColor = Color.Transparent
            layoutManagerformeaCondition.Controls.Add(Me.label1ConditionIsActive, 0, 1)
            layoutManagerformeaCondition.SetColumnSpan(Me.label1ConditionIsActive, 1)
            layoutManagerformeaCondition.SetRowSpan(Me.label1ConditionIsActive, 1)
            Me.label1ConditionIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1ConditionIsActive.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1ConditionIsActive.Size = New System.Drawing.Size(137, 23)
            '
            'checkConditionIsActive
            '
            Me.checkConditionIsActive.Location = New System.Drawing.Point(0, 0)
            Me.checkConditionIsActive.Name = "checkConditionIsActive"
            Me.checkConditionIsActive.Tag = "ConditionIsActive"
            Me.checkConditionIsActive.TabIndex = 0
            Me.checkConditionIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.checkConditionIsActive.Anchor = AnchorStyles.Left
            AddHandler Me.checkConditionIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.checkConditionIsActive.Enabled = True
            layoutManagerformeaCondition.Controls.Add(Me.checkConditionIsActive, 1, 1)
            layoutManagerformeaCondition.SetColumnSpan(Me.checkConditionIsActive, 1)
            layoutManagerformeaCondition.SetRowSpan(Me.checkConditionIsActive, 1)
            Me.checkConditionIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.checkConditionIsActive.MinimumSize = New System.Drawing.Size(13, 13)
            Me.checkConditionIsActive.Size = New System.Drawing.Size(13, 13)
            '
            'eaConditionFormUserControl
            '

            Me.Controls.Add(layoutManagerformeaCondition)

            '
            'contextMenu1
            '
            Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
            AddHandler contextMenu1.Popup, AddressOf contextMenu1_Popup
            '
            'SetNullItem
            '
            Me.SetNullItem.Index = 0
            Me.SetNullItem.Text = "Set Null"
            AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
            '
            'errorProvider1
            '
            Me.errorProvider1.DataSource = Me.bindingSourceeaCondition
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'eaConditionFormUserControl
            '
            Me.Name = "eaConditionFormUserControl"
            Me.Text = StringResources.eaConditionDescription
            Me.AutoSize = True
            Me.AutoScroll = True

            AddHandler Me.Load, AddressOf Me.eaConditionFormUserControl_Load

            Me.layoutManagerformeaCondition.ResumeLayout(False)
            Me.layoutManagerformeaCondition.PerformLayout()

            CType(bindingSourceeaCondition, ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textConditionDescription, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dseaConditionDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
