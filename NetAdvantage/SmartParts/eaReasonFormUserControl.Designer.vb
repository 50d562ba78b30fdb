Namespace SmartParts

    Partial Class eaReasonFormUserControl
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Clean up any resources being used.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If components IsNot Nothing Then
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
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaReasonFormUserControl))
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu
            Me.SetNullItem = New System.Windows.Forms.MenuItem
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourceeaReason = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourceeaReason, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformeaReason = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformeaReason.SuspendLayout()
            Me.layoutManagerformeaReason.AutoSize = True
            Me.layoutManagerformeaReason.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaReason.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaReason.AutoScroll = False
            Me.layoutManagerformeaReason.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaReason.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaReason.ColumnCount = 2
            Me.layoutManagerformeaReason.RowCount = 3
            Me.layoutManagerformeaReason.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaReason.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaReason.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaReason.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaReason.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1ReasonDescription = New Infragistics.Win.Misc.UltraLabel
            Me.textReasonDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
            Me.label1ReasonNo = New Infragistics.Win.Misc.UltraLabel
            Me.textReasonNo = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            CType(Me.textReasonDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textReasonNo, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dseaReasonDataSet1 = New ZenlaRix.eaReasonDataSet
            CType(Me.dseaReasonDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'dseaReasonDataSet1
            '
            Me.dseaReasonDataSet1.DataSetName = "dseaReason"
            Me.dseaReasonDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            '
            'bindingSourceeaReason
            '
            Me.bindingSourceeaReason.DataSource = Me.dseaReasonDataSet1
            Me.bindingSourceeaReason.DataMember = "eaReason"
            CType(Me.bindingSourceeaReason, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'label1ReasonDescription
            '
            Me.label1ReasonDescription.Location = New System.Drawing.Point(0, 0)
            Me.label1ReasonDescription.Name = "label1ReasonDescription"
            Me.label1ReasonDescription.TabIndex = 1
            Me.label1ReasonDescription.Tag = "labelReasonDescription"
            Me.label1ReasonDescription.Text = "Reason Description:"
            Me.label1ReasonDescription.StyleSetName = "FieldUltraLabel"
            Me.label1ReasonDescription.AutoSize = True
            Me.label1ReasonDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1ReasonDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1ReasonDescription.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1ReasonDescription.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaReason.Controls.Add(Me.label1ReasonDescription, 0, 0)
            Me.layoutManagerformeaReason.SetColumnSpan(Me.label1ReasonDescription, 1)
            Me.layoutManagerformeaReason.SetRowSpan(Me.label1ReasonDescription, 1)
            Me.label1ReasonDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1ReasonDescription.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1ReasonDescription.Size = New System.Drawing.Size(139, 23)
            '
            'textReasonDescription
            '
            Me.textReasonDescription.Location = New System.Drawing.Point(0, 0)
            Me.textReasonDescription.Name = "textReasonDescription"
            Me.textReasonDescription.Tag = "ReasonDescription"
            Me.textReasonDescription.TabIndex = 0
            Me.textReasonDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textReasonDescription.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textReasonDescription.ReadOnly = False
            Me.textReasonDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", bindingSourceeaReason, "ReasonDescription"))
            Me.textReasonDescription.MaxLength = 50
            Me.layoutManagerformeaReason.Controls.Add(Me.textReasonDescription, 1, 0)
            Me.layoutManagerformeaReason.SetColumnSpan(Me.textReasonDescription, 1)
            Me.layoutManagerformeaReason.SetRowSpan(Me.textReasonDescription, 1)
            Me.textReasonDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textReasonDescription.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textReasonDescription.Size = New System.Drawing.Size(366, 22)
            '
            'label1ReasonNo
            '
            Me.label1ReasonNo.Location = New System.Drawing.Point(0, 0)
            Me.label1ReasonNo.Name = "label1ReasonNo"
            Me.label1ReasonNo.TabIndex = 1
            Me.label1ReasonNo.Tag = "labelReasonNo"
            Me.label1ReasonNo.Text = "Reason No:"
            Me.label1ReasonNo.StyleSetName = "FieldUltraLabel"
            Me.label1ReasonNo.AutoSize = True
            Me.label1ReasonNo.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1ReasonNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1ReasonNo.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1ReasonNo.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaReason.Controls.Add(Me.label1ReasonNo, 0, 1)
            Me.layoutManagerformeaReason.SetColumnSpan(Me.label1ReasonNo, 1)
            Me.layoutManagerformeaReason.SetRowSpan(Me.label1ReasonNo, 1)
            Me.label1ReasonNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1ReasonNo.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1ReasonNo.Size = New System.Drawing.Size(85, 23)
            '
            'textReasonNo
            '
            Me.textReasonNo.Location = New System.Drawing.Point(0, 0)
            Me.textReasonNo.Name = "textReasonNo"
            Me.textReasonNo.Tag = "ReasonNo"
            Me.textReasonNo.TabIndex = 0
            Me.textReasonNo.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textReasonNo.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textReasonNo.ReadOnly = False
            Me.textReasonNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textReasonNo.Enter, AddressOf Me.numericEditor_Enter
            Me.textReasonNo.DataBindings.Add(New System.Windows.Forms.Binding("Value", bindingSourceeaReason, "ReasonNo"))
            Me.textReasonNo.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textReasonNo.MaskInput = "{LOC}-nnnnn"
            Me.layoutManagerformeaReason.Controls.Add(Me.textReasonNo, 1, 1)
            Me.layoutManagerformeaReason.SetColumnSpan(Me.textReasonNo, 1)
            Me.layoutManagerformeaReason.SetRowSpan(Me.textReasonNo, 1)
            Me.textReasonNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textReasonNo.MinimumSize = New System.Drawing.Size(51, 22)
            Me.textReasonNo.Size = New System.Drawing.Size(51, 22)
            '
            'eaReasonFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformeaReason)
            Me.SetNullItem.Index = 0
            Me.SetNullItem.Text = "Set Null"
            AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
            AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
            Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
            Me.errorProvider1.DataSource = Me.bindingSourceeaReason
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            Me.Name = "eaReasonFormUserControl"
            Me.Text = "eaReason"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.eaReasonFormUserControl_Load
            Me.layoutManagerformeaReason.ResumeLayout(False)
            Me.layoutManagerformeaReason.PerformLayout()
            CType(Me.bindingSourceeaReason, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textReasonDescription, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textReasonNo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dseaReasonDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()
        End Sub
        Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
        Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
        Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
        Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
        Private bindingSourceeaReason As System.Windows.Forms.BindingSource
        Protected layoutManagerformeaReason As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1ReasonDescription As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textReasonDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1ReasonNo As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textReasonNo As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    End Class
End Namespace
