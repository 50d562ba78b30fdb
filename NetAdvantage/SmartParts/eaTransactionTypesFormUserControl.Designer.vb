Namespace SmartParts
Partial Class eaTransactionTypesFormUserControl
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaTransactionTypesFormUserControl))
		Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
		Me.SetNullItem = New System.Windows.Forms.MenuItem()
		Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
		Me.bindingSourceeaTransactionTypes = New System.Windows.Forms.BindingSource(Me.components)
		CType(Me.bindingSourceeaTransactionTypes, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.layoutManagerformeaTransactionTypes = New System.Windows.Forms.TableLayoutPanel()
		Me.layoutManagerformeaTransactionTypes.SuspendLayout()
		Me.layoutManagerformeaTransactionTypes.AutoSize = True
		Me.layoutManagerformeaTransactionTypes.Dock = System.Windows.Forms.DockStyle.Fill
		Me.layoutManagerformeaTransactionTypes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.layoutManagerformeaTransactionTypes.AutoScroll = False
		Me.layoutManagerformeaTransactionTypes.Location = New System.Drawing.Point(0, 0)
		Me.layoutManagerformeaTransactionTypes.Size = New System.Drawing.Size(0, 0)
		Me.layoutManagerformeaTransactionTypes.ColumnCount = 2
		Me.layoutManagerformeaTransactionTypes.RowCount = 3
		Me.layoutManagerformeaTransactionTypes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.layoutManagerformeaTransactionTypes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.layoutManagerformeaTransactionTypes.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaTransactionTypes.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.layoutManagerformeaTransactionTypes.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.label1TransactionTypeDescription = New Infragistics.Win.Misc.UltraLabel()
		Me.textTransactionTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.label1TransactionTypeNo = New Infragistics.Win.Misc.UltraLabel()
		Me.textTransactionTypeNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		CType(Me.textTransactionTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.textTransactionTypeNo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.dseaTransactionTypesDataSet1 = New ZenlaRix.eaTransactionTypesDataSet()
		CType(Me.dseaTransactionTypesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'dseaTransactionTypesDataSet1
		'
		Me.dseaTransactionTypesDataSet1.DataSetName = "dseaTransactionTypes"
		Me.dseaTransactionTypesDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
		'
		'bindingSourceeaTransactionTypes
		'
		Me.bindingSourceeaTransactionTypes.DataSource = Me.dseaTransactionTypesDataSet1
		Me.bindingSourceeaTransactionTypes.DataMember = "eaTransactionTypes"
		CType(Me.bindingSourceeaTransactionTypes, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'label1TransactionTypeDescription
		'
		Me.label1TransactionTypeDescription.Location = New System.Drawing.Point(0, 0)
		Me.label1TransactionTypeDescription.Name = "label1TransactionTypeDescription"
		Me.label1TransactionTypeDescription.TabIndex = 1
		Me.label1TransactionTypeDescription.Tag = "labelTransactionTypeDescription"
		Me.label1TransactionTypeDescription.Text = "Tranasaction Type Description:"
		Me.label1TransactionTypeDescription.StyleSetName = "FieldUltraLabel"
		Me.label1TransactionTypeDescription.AutoSize = True
		Me.label1TransactionTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.label1TransactionTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1TransactionTypeDescription.Appearance.ForeColor = System.Drawing.Color.Black
		Me.label1TransactionTypeDescription.BackColor = System.Drawing.Color.Transparent
		Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.label1TransactionTypeDescription, 0, 0)
		Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.label1TransactionTypeDescription, 1)
		Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.label1TransactionTypeDescription, 1)
		Me.label1TransactionTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1TransactionTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)
		Me.label1TransactionTypeDescription.Size = New System.Drawing.Size(207, 23)
		'
		'textTransactionTypeDescription
		'
		Me.textTransactionTypeDescription.Location = New System.Drawing.Point(0, 0)
		Me.textTransactionTypeDescription.Name = "textTransactionTypeDescription"
		Me.textTransactionTypeDescription.Tag = "TransactionTypeDescription"
		Me.textTransactionTypeDescription.TabIndex = 0
		Me.textTransactionTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.textTransactionTypeDescription.ReadOnly = False
		Me.textTransactionTypeDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaTransactionTypes, "TransactionTypeDescription"))
		Me.textTransactionTypeDescription.MaxLength = 50
		Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.textTransactionTypeDescription, 1, 0)
		Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.textTransactionTypeDescription, 1)
		Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.textTransactionTypeDescription, 1)
		Me.textTransactionTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textTransactionTypeDescription.MinimumSize = New System.Drawing.Size(366, 22)
		Me.textTransactionTypeDescription.Size = New System.Drawing.Size(366, 22)
		'
		'label1TransactionTypeNo
		'
		Me.label1TransactionTypeNo.Location = New System.Drawing.Point(0, 0)
		Me.label1TransactionTypeNo.Name = "label1TransactionTypeNo"
		Me.label1TransactionTypeNo.TabIndex = 1
		Me.label1TransactionTypeNo.Tag = "labelTransactionTypeNo"
		Me.label1TransactionTypeNo.Text = "Transaction Type No:"
		Me.label1TransactionTypeNo.StyleSetName = "FieldUltraLabel"
		Me.label1TransactionTypeNo.AutoSize = True
		Me.label1TransactionTypeNo.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.label1TransactionTypeNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
		Me.label1TransactionTypeNo.Appearance.ForeColor = System.Drawing.Color.Black
		Me.label1TransactionTypeNo.BackColor = System.Drawing.Color.Transparent
		Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.label1TransactionTypeNo, 0, 1)
		Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.label1TransactionTypeNo, 1)
		Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.label1TransactionTypeNo, 1)
		Me.label1TransactionTypeNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
		Me.label1TransactionTypeNo.MinimumSize = New System.Drawing.Size(0, 0)
		Me.label1TransactionTypeNo.Size = New System.Drawing.Size(146, 23)
		'
		'textTransactionTypeNo
		'
		Me.textTransactionTypeNo.Location = New System.Drawing.Point(0, 0)
		Me.textTransactionTypeNo.Name = "textTransactionTypeNo"
		Me.textTransactionTypeNo.Tag = "TransactionTypeNo"
		Me.textTransactionTypeNo.TabIndex = 0
		Me.textTransactionTypeNo.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.textTransactionTypeNo.ReadOnly = False
		Me.textTransactionTypeNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaTransactionTypes, "TransactionTypeNo"))
		Me.textTransactionTypeNo.MaxLength = 50
		Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.textTransactionTypeNo, 1, 1)
		Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.textTransactionTypeNo, 1)
		Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.textTransactionTypeNo, 1)
		Me.textTransactionTypeNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
		Me.textTransactionTypeNo.MinimumSize = New System.Drawing.Size(366, 22)
		Me.textTransactionTypeNo.Size = New System.Drawing.Size(366, 22)
		'
		'eaTransactionTypesFormUserControl
		'
		Me.Controls.Add(Me.layoutManagerformeaTransactionTypes)
		Me.SetNullItem.Index = 0
		Me.SetNullItem.Text = "Set Null"
		Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
		Me.errorProvider1.DataSource = Me.bindingSourceeaTransactionTypes
		Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
		Me.Name = "eaTransactionTypesFormUserControl"
		Me.Text = "eaTransactionTypes"
		Me.AutoSize = True
		Me.AutoScroll = True
		AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaTransactionTypesFormUserControl_Load)
		Me.layoutManagerformeaTransactionTypes.ResumeLayout(False)
		Me.layoutManagerformeaTransactionTypes.PerformLayout()
		CType(Me.bindingSourceeaTransactionTypes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textTransactionTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.textTransactionTypeNo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dseaTransactionTypesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
	Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
	Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
	Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
	Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
	Private bindingSourceeaTransactionTypes As System.Windows.Forms.BindingSource
	Protected layoutManagerformeaTransactionTypes As System.Windows.Forms.TableLayoutPanel
	Protected WithEvents label1TransactionTypeDescription As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textTransactionTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Protected WithEvents label1TransactionTypeNo As Infragistics.Win.Misc.UltraLabel
	Protected WithEvents textTransactionTypeNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
End Namespace
