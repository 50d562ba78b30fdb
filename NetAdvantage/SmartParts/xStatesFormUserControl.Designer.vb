Namespace SmartParts
    Partial Class xStatesFormUserControl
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
        Private bindingSourcexStates As System.Windows.Forms.BindingSource
        Protected layoutManagerformxStates As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1StateName As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textStateName As Infragistics.Win.UltraWinEditors.UltraTextEditor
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
            Me.bindingSourcexStates = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourcexStates, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformxStates = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformxStates.SuspendLayout()
            Me.layoutManagerformxStates.AutoSize = True
            Me.layoutManagerformxStates.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxStates.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxStates.AutoScroll = False
            Me.layoutManagerformxStates.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxStates.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxStates.ColumnCount = 2
            Me.layoutManagerformxStates.RowCount = 2
            Me.layoutManagerformxStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxStates.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformxStates.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1StateName = New Infragistics.Win.Misc.UltraLabel()
            Me.textStateName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            CType(Me.textStateName, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dsxStatesDataSet1 = New ZenlaRix.xStatesDataSet()
            CType(Me.dsxStatesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'bindingSourcexStates
            '
            Me.dsxStatesDataSet1.DataSetName = "dsxStates"
            Me.dsxStatesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            Me.bindingSourcexStates.DataSource = Me.dsxStatesDataSet1
            Me.bindingSourcexStates.DataMember = "xStates"
            '
            'label1StateName
            '
            Me.label1StateName.Location = New System.Drawing.Point(0, 0)
            Me.label1StateName.Name = "label1StateName"
            Me.label1StateName.TabIndex = 1
            Me.label1StateName.Tag = "labelStateName"
            Me.label1StateName.Text = "State Name:"
            Me.label1StateName.StyleSetName = "FieldUltraLabel"
            Me.label1StateName.AutoSize = True
            Me.label1StateName.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1StateName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1StateName.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1StateName.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformxStates.Controls.Add(Me.label1StateName, 0, 0)
            Me.layoutManagerformxStates.SetColumnSpan(Me.label1StateName, 1)
            Me.layoutManagerformxStates.SetRowSpan(Me.label1StateName, 1)
            Me.label1StateName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1StateName.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1StateName.Size = New System.Drawing.Size(80, 23)
            '
            'textStateName
            '
            Me.textStateName.Location = New System.Drawing.Point(0, 0)
            Me.textStateName.Name = "textStateName"
            Me.textStateName.Tag = "StateName"
            Me.textStateName.TabIndex = 0
            Me.textStateName.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textStateName.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textStateName.ReadOnly = False
            Me.textStateName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourcexStates, "StateName"))
            Me.textStateName.MaxLength = 50
            Me.layoutManagerformxStates.Controls.Add(Me.textStateName, 1, 0)
            Me.layoutManagerformxStates.SetColumnSpan(Me.textStateName, 1)
            Me.layoutManagerformxStates.SetRowSpan(Me.textStateName, 1)
            Me.textStateName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textStateName.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textStateName.Size = New System.Drawing.Size(366, 22)
            '
            'xStatesFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxStates)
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
            Me.errorProvider1.DataSource = Me.bindingSourcexStates
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'xStatesFormUserControl
            '
            Me.Name = "xStatesFormUserControl"
            Me.Text = "xStates"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.xStatesFormUserControl_Load
            Me.layoutManagerformxStates.ResumeLayout(False)
            Me.layoutManagerformxStates.PerformLayout()
            CType(Me.bindingSourcexStates, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textStateName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dsxStatesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
