Namespace SmartParts
    Partial Class xDepartmentFormUserControl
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
        Private bindingSourcexDepartment As System.Windows.Forms.BindingSource
        Protected layoutManagerformxDepartment As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1DepartmentName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textDepartmentName As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1DepartmentCode As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textDepartmentCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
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
            Me.bindingSourcexDepartment = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxDepartment = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxDepartment.SuspendLayout()
            Me.layoutManagerformxDepartment.AutoSize = True
            Me.layoutManagerformxDepartment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxDepartment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxDepartment.AutoScroll = False
            Me.layoutManagerformxDepartment.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxDepartment.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxDepartment.ColumnCount = 2
            Me.layoutManagerformxDepartment.RowCount = 3
            Me.layoutManagerformxDepartment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxDepartment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxDepartment.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxDepartment.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxDepartment.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1DepartmentName = New Infragistics.Win.Misc.UltraLabel()
            Me.textDepartmentName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1DepartmentCode = New Infragistics.Win.Misc.UltraLabel()
            Me.textDepartmentCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            CType(Me.textDepartmentName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textDepartmentCode, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxDepartmentDataSet1 = New ZenlaRix.xDepartmentDataSet()
            CType(Me.dsxDepartmentDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexDepartment
            '
            Me.dsxDepartmentDataSet1.DataSetName = "dsxDepartment"
            Me.dsxDepartmentDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexDepartment.DataSource = Me.dsxDepartmentDataSet1
            Me.bindingSourcexDepartment.DataMember = "xDepartment"
            '
            'label1DepartmentName
            '
            Me.label1DepartmentName.Location = New System.Drawing.Point(0, 0)
            Me.label1DepartmentName.Name = "label1DepartmentName"
            Me.label1DepartmentName.TabIndex = 1
            Me.label1DepartmentName.Tag = "labelDepartmentName"
            Me.label1DepartmentName.Text = "Department Name:"
            Me.label1DepartmentName.StyleSetName = "FieldUltraLabel"
            Me.label1DepartmentName.AutoSize = True
            Me.label1DepartmentName.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1DepartmentName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1DepartmentName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1DepartmentName.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxDepartment.Controls.Add(Me.label1DepartmentName, 0, 0)
            Me.layoutManagerformxDepartment.SetColumnSpan(Me.label1DepartmentName, 1)
            Me.layoutManagerformxDepartment.SetRowSpan(Me.label1DepartmentName, 1)
            Me.label1DepartmentName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1DepartmentName.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1DepartmentName.Size = New System.Drawing.Size(115, 23)
            '
            'textDepartmentName
            '
            Me.textDepartmentName.Location = New System.Drawing.Point(0, 0)
            Me.textDepartmentName.Name = "textDepartmentName"
            Me.textDepartmentName.Tag = "DepartmentName"
            Me.textDepartmentName.TabIndex = 0
            Me.textDepartmentName.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textDepartmentName.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textDepartmentName.ReadOnly = False
            Me.textDepartmentName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexDepartment, "DepartmentName"))
            Me.textDepartmentName.MaxLength = 50
            Me.layoutManagerformxDepartment.Controls.Add(Me.textDepartmentName, 1, 0)
            Me.layoutManagerformxDepartment.SetColumnSpan(Me.textDepartmentName, 1)
            Me.layoutManagerformxDepartment.SetRowSpan(Me.textDepartmentName, 1)
            Me.textDepartmentName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textDepartmentName.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textDepartmentName.Size = New System.Drawing.Size(366, 22)
            '
            'label1DepartmentCode
            '
            Me.label1DepartmentCode.Location = New System.Drawing.Point(0, 0)
            Me.label1DepartmentCode.Name = "label1DepartmentCode"
            Me.label1DepartmentCode.TabIndex = 1
            Me.label1DepartmentCode.Tag = "labelDepartmentCode"
            Me.label1DepartmentCode.Text = "Department Code:"
            Me.label1DepartmentCode.StyleSetName = "FieldUltraLabel"
            Me.label1DepartmentCode.AutoSize = True
            Me.label1DepartmentCode.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1DepartmentCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1DepartmentCode.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1DepartmentCode.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxDepartment.Controls.Add(Me.label1DepartmentCode, 0, 1)
            Me.layoutManagerformxDepartment.SetColumnSpan(Me.label1DepartmentCode, 1)
            Me.layoutManagerformxDepartment.SetRowSpan(Me.label1DepartmentCode, 1)
            Me.label1DepartmentCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1DepartmentCode.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1DepartmentCode.Size = New System.Drawing.Size(115, 23)
            '
            'textDepartmentCode
            '
            Me.textDepartmentCode.Location = New System.Drawing.Point(0, 0)
            Me.textDepartmentCode.Name = "textDepartmentCode"
            Me.textDepartmentCode.Tag = "DepartmentCode"
            Me.textDepartmentCode.TabIndex = 0
            Me.textDepartmentCode.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textDepartmentCode.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textDepartmentCode.ReadOnly = False
            Me.textDepartmentCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexDepartment, "DepartmentCode"))
            Me.textDepartmentCode.MaxLength = 50
            Me.layoutManagerformxDepartment.Controls.Add(Me.textDepartmentCode, 1, 1)
            Me.layoutManagerformxDepartment.SetColumnSpan(Me.textDepartmentCode, 1)
            Me.layoutManagerformxDepartment.SetRowSpan(Me.textDepartmentCode, 1)
            Me.textDepartmentCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textDepartmentCode.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textDepartmentCode.Size = New System.Drawing.Size(366, 22)
            '
            'xDepartmentFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxDepartment)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexDepartment
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xDepartmentFormUserControl
            '
            Me.Name = "xDepartmentFormUserControl"
            Me.Text = "xDepartment"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xDepartmentFormUserControl_Load
            Me.layoutManagerformxDepartment.ResumeLayout(False)
            Me.layoutManagerformxDepartment.PerformLayout()
            CType(Me.bindingSourcexDepartment, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textDepartmentName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textDepartmentCode, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxDepartmentDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
