Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel

Namespace SmartParts
Partial Class eaTransactionFormUserControl
  Inherits System.Windows.Forms.UserControl

  Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
  Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
  Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
  Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
  Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

  Private bindingSourceeaTransaction As System.Windows.Forms.BindingSource
  Protected layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel
  Protected WithEvents label1TransactionTypeID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1TransactionDate As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents datePickerTransactionDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
  Protected WithEvents label1TransactionLocationToID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionLocationToID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1TransactionLocationFromID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionLocationFromID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1AssetID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1UserID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textUserID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1ReasonID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textReasonID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1TransactionComments As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionComments As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Protected WithEvents label1TransactionPO As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionPO As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Protected WithEvents label1TransactionInvoice As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionInvoice As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Protected WithEvents label1TransactionAssignedTo As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionAssignedTo As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1TransactionCost As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionCost As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected WithEvents label1TransactionAssignedType As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textTransactionAssignedType As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Protected WithEvents label1ContactID As Infragistics.Win.Misc.UltraLabel
  Protected WithEvents textContactID As Infragistics.Win.UltraWinEditors.UltraNumericEditor

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If (Not (components) Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim editorButtoneaTransactionTypesTransactionTypeID As Infragistics.Win.UltraWinEditors.EditorButton
    Dim editorButtoneaAssetAssetID As Infragistics.Win.UltraWinEditors.EditorButton
    Dim editorButtoneaReasonReasonID As Infragistics.Win.UltraWinEditors.EditorButton
    Dim editorButtonxContactsContactID As Infragistics.Win.UltraWinEditors.EditorButton
    Dim editorButtonxUsersUserID As Infragistics.Win.UltraWinEditors.EditorButton
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaTransactionFormUserControl))
    Me.contextMenu1 = New System.Windows.Forms.ContextMenu
    Me.SetNullItem = New System.Windows.Forms.MenuItem
    Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
    Me.bindingSourceeaTransaction = New System.Windows.Forms.BindingSource(Me.components)
    CType(Me.bindingSourceeaTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.layoutManagerformeaTransaction = New System.Windows.Forms.TableLayoutPanel
    Me.layoutManagerformeaTransaction.SuspendLayout()
    CType(Me.layoutManagerformeaTransaction, System.Windows.Forms.Panel).AutoSize = True
    Me.layoutManagerformeaTransaction.Dock = System.Windows.Forms.DockStyle.Fill
    Me.layoutManagerformeaTransaction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.layoutManagerformeaTransaction.AutoScroll = False
    Me.layoutManagerformeaTransaction.Location = New System.Drawing.Point(0, 0)
    Me.layoutManagerformeaTransaction.Size = New System.Drawing.Size(0, 0)
    Me.layoutManagerformeaTransaction.ColumnCount = 2
    Me.layoutManagerformeaTransaction.RowCount = 15
    Me.layoutManagerformeaTransaction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
    Me.layoutManagerformeaTransaction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.label1TransactionTypeID = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1TransactionDate = New Infragistics.Win.Misc.UltraLabel
    Me.datePickerTransactionDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Me.label1TransactionLocationToID = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionLocationToID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1TransactionLocationFromID = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionLocationFromID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1AssetID = New Infragistics.Win.Misc.UltraLabel
    Me.textAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1UserID = New Infragistics.Win.Misc.UltraLabel
    Me.textUserID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1ReasonID = New Infragistics.Win.Misc.UltraLabel
    Me.textReasonID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1TransactionComments = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionComments = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.label1TransactionPO = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionPO = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.label1TransactionInvoice = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionInvoice = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.label1TransactionAssignedTo = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionAssignedTo = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1TransactionCost = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionCost = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1TransactionAssignedType = New Infragistics.Win.Misc.UltraLabel
    Me.textTransactionAssignedType = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.label1ContactID = New Infragistics.Win.Misc.UltraLabel
    Me.textContactID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    CType(Me.textTransactionTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionLocationToID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionLocationFromID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textUserID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textReasonID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionComments, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionPO, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionAssignedTo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionCost, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textTransactionAssignedType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.textContactID, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.dseaTransactionDataSet1 = New ZenlaRix.eaTransactionDataSet
    CType(Me.dseaTransactionDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'dseaTransactionDataSet1
    '
    Me.dseaTransactionDataSet1.DataSetName = "dseaTransaction"
    Me.dseaTransactionDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
    '
    'bindingSourceeaTransaction
    '
    Me.bindingSourceeaTransaction.DataSource = Me.dseaTransactionDataSet1
    Me.bindingSourceeaTransaction.DataMember = "eaTransaction"
    CType(Me.bindingSourceeaTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'label1TransactionTypeID
    '
    Me.label1TransactionTypeID.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionTypeID.Name = "label1TransactionTypeID"
    Me.label1TransactionTypeID.TabIndex = 1
    Me.label1TransactionTypeID.Tag = "labelTransactionTypeID"
    Me.label1TransactionTypeID.Text = "Transaction Type ID:"
    Me.label1TransactionTypeID.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionTypeID.AutoSize = True
    Me.label1TransactionTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionTypeID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionTypeID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionTypeID, 0, 0)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionTypeID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionTypeID, 1)
    Me.label1TransactionTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionTypeID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionTypeID.Size = New System.Drawing.Size(144, 23)
    '
    'textTransactionTypeID
    '
    Me.textTransactionTypeID.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionTypeID.Name = "textTransactionTypeID"
    Me.textTransactionTypeID.Tag = "TransactionTypeID"
    Me.textTransactionTypeID.TabIndex = 0
    Me.textTransactionTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionTypeID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionTypeID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textTransactionTypeID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textTransactionTypeID.Enter, AddressOf Me.numericEditor_Enter
    Me.textTransactionTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "TransactionTypeID"))
    Me.textTransactionTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
    Me.textTransactionTypeID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
    Me.textTransactionTypeID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
    Me.textTransactionTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    editorButtoneaTransactionTypesTransactionTypeID = New Infragistics.Win.UltraWinEditors.EditorButton
    editorButtoneaTransactionTypesTransactionTypeID.Key = "editorButtoneaTransactionTypesTransactionTypeID"
    editorButtoneaTransactionTypesTransactionTypeID.Tag = "editorButtoneaTransactionTypesTransactionTypeID"
    editorButtoneaTransactionTypesTransactionTypeID.Text = "..."
    Me.textTransactionTypeID.ButtonsRight.Add(editorButtoneaTransactionTypesTransactionTypeID)
    AddHandler Me.textTransactionTypeID.EditorButtonClick, AddressOf Me.CallPrompteaTransactionTypesTransactionTypeID
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionTypeID, 1, 0)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionTypeID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionTypeID, 1)
    Me.textTransactionTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionTypeID.MinimumSize = New System.Drawing.Size(119, 22)
    Me.textTransactionTypeID.Size = New System.Drawing.Size(119, 22)
    '
    'label1TransactionDate
    '
    Me.label1TransactionDate.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionDate.Name = "label1TransactionDate"
    Me.label1TransactionDate.TabIndex = 1
    Me.label1TransactionDate.Tag = "labelTransactionDate"
    Me.label1TransactionDate.Text = "Transaction Date:"
    Me.label1TransactionDate.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionDate.AutoSize = True
    Me.label1TransactionDate.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionDate.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionDate.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionDate, 0, 1)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionDate, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionDate, 1)
    Me.label1TransactionDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionDate.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionDate.Size = New System.Drawing.Size(125, 23)
    '
    'datePickerTransactionDate
    '
    Me.datePickerTransactionDate.Location = New System.Drawing.Point(0, 0)
    Me.datePickerTransactionDate.Name = "datePickerTransactionDate"
    Me.datePickerTransactionDate.Tag = "TransactionDate"
    Me.datePickerTransactionDate.TabIndex = 0
    Me.datePickerTransactionDate.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.datePickerTransactionDate.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.datePickerTransactionDate.Enabled = True
    Me.layoutManagerformeaTransaction.Controls.Add(Me.datePickerTransactionDate, 1, 1)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.datePickerTransactionDate, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.datePickerTransactionDate, 1)
    Me.datePickerTransactionDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.datePickerTransactionDate.MinimumSize = New System.Drawing.Size(100, 22)
    Me.datePickerTransactionDate.Size = New System.Drawing.Size(100, 22)
    '
    'label1TransactionLocationToID
    '
    Me.label1TransactionLocationToID.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionLocationToID.Name = "label1TransactionLocationToID"
    Me.label1TransactionLocationToID.TabIndex = 1
    Me.label1TransactionLocationToID.Tag = "labelTransactionLocationToID"
    Me.label1TransactionLocationToID.Text = "Transaction Location To:"
    Me.label1TransactionLocationToID.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionLocationToID.AutoSize = True
    Me.label1TransactionLocationToID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionLocationToID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionLocationToID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionLocationToID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionLocationToID, 0, 2)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionLocationToID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionLocationToID, 1)
    Me.label1TransactionLocationToID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionLocationToID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionLocationToID.Size = New System.Drawing.Size(167, 23)
    '
    'textTransactionLocationToID
    '
    Me.textTransactionLocationToID.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionLocationToID.Name = "textTransactionLocationToID"
    Me.textTransactionLocationToID.Tag = "TransactionLocationToID"
    Me.textTransactionLocationToID.TabIndex = 0
    Me.textTransactionLocationToID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionLocationToID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionLocationToID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textTransactionLocationToID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textTransactionLocationToID.Enter, AddressOf Me.numericEditor_Enter
    Me.textTransactionLocationToID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "TransactionLocationToID"))
    Me.textTransactionLocationToID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textTransactionLocationToID.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionLocationToID, 1, 2)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionLocationToID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionLocationToID, 1)
    Me.textTransactionLocationToID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionLocationToID.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textTransactionLocationToID.Size = New System.Drawing.Size(51, 22)
    '
    'label1TransactionLocationFromID
    '
    Me.label1TransactionLocationFromID.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionLocationFromID.Name = "label1TransactionLocationFromID"
    Me.label1TransactionLocationFromID.TabIndex = 1
    Me.label1TransactionLocationFromID.Tag = "labelTransactionLocationFromID"
    Me.label1TransactionLocationFromID.Text = "Transaction Location From ID:"
    Me.label1TransactionLocationFromID.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionLocationFromID.AutoSize = True
    Me.label1TransactionLocationFromID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionLocationFromID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionLocationFromID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionLocationFromID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionLocationFromID, 0, 3)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionLocationFromID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionLocationFromID, 1)
    Me.label1TransactionLocationFromID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionLocationFromID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionLocationFromID.Size = New System.Drawing.Size(203, 23)
    '
    'textTransactionLocationFromID
    '
    Me.textTransactionLocationFromID.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionLocationFromID.Name = "textTransactionLocationFromID"
    Me.textTransactionLocationFromID.Tag = "TransactionLocationFromID"
    Me.textTransactionLocationFromID.TabIndex = 0
    Me.textTransactionLocationFromID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionLocationFromID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionLocationFromID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textTransactionLocationFromID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textTransactionLocationFromID.Enter, AddressOf Me.numericEditor_Enter
    Me.textTransactionLocationFromID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "TransactionLocationFromID"))
    Me.textTransactionLocationFromID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textTransactionLocationFromID.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionLocationFromID, 1, 3)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionLocationFromID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionLocationFromID, 1)
    Me.textTransactionLocationFromID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionLocationFromID.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textTransactionLocationFromID.Size = New System.Drawing.Size(51, 22)
    '
    'label1AssetID
    '
    Me.label1AssetID.Location = New System.Drawing.Point(0, 0)
    Me.label1AssetID.Name = "label1AssetID"
    Me.label1AssetID.TabIndex = 1
    Me.label1AssetID.Tag = "labelAssetID"
    Me.label1AssetID.Text = "Asset ID:"
    Me.label1AssetID.StyleSetName = "FieldUltraLabel"
    Me.label1AssetID.AutoSize = True
    Me.label1AssetID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1AssetID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1AssetID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1AssetID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1AssetID, 0, 4)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1AssetID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1AssetID, 1)
    Me.label1AssetID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1AssetID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1AssetID.Size = New System.Drawing.Size(72, 23)
    '
    'textAssetID
    '
    Me.textAssetID.Location = New System.Drawing.Point(0, 0)
    Me.textAssetID.Name = "textAssetID"
    Me.textAssetID.Tag = "AssetID"
    Me.textAssetID.TabIndex = 0
    Me.textAssetID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textAssetID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textAssetID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textAssetID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textAssetID.Enter, AddressOf Me.numericEditor_Enter
    Me.textAssetID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "AssetID"))
    Me.textAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
    Me.textAssetID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
    Me.textAssetID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
    Me.textAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    editorButtoneaAssetAssetID = New Infragistics.Win.UltraWinEditors.EditorButton
    editorButtoneaAssetAssetID.Key = "editorButtoneaAssetAssetID"
    editorButtoneaAssetAssetID.Tag = "editorButtoneaAssetAssetID"
    editorButtoneaAssetAssetID.Text = "..."
    Me.textAssetID.ButtonsRight.Add(editorButtoneaAssetAssetID)
    AddHandler Me.textAssetID.EditorButtonClick, AddressOf Me.CallPrompteaAssetAssetID
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textAssetID, 1, 4)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textAssetID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textAssetID, 1)
    Me.textAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textAssetID.MinimumSize = New System.Drawing.Size(119, 22)
    Me.textAssetID.Size = New System.Drawing.Size(119, 22)
    '
    'label1UserID
    '
    Me.label1UserID.Location = New System.Drawing.Point(0, 0)
    Me.label1UserID.Name = "label1UserID"
    Me.label1UserID.TabIndex = 1
    Me.label1UserID.Tag = "labelUserID"
    Me.label1UserID.Text = "User ID:"
    Me.label1UserID.StyleSetName = "FieldUltraLabel"
    Me.label1UserID.AutoSize = True
    Me.label1UserID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1UserID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1UserID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1UserID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1UserID, 0, 5)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1UserID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1UserID, 1)
    Me.label1UserID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1UserID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1UserID.Size = New System.Drawing.Size(66, 23)
    '
    'textUserID
    '
    Me.textUserID.Location = New System.Drawing.Point(0, 0)
    Me.textUserID.Name = "textUserID"
    Me.textUserID.Tag = "UserID"
    Me.textUserID.TabIndex = 0
    Me.textUserID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textUserID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textUserID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textUserID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textUserID.Enter, AddressOf Me.numericEditor_Enter
    Me.textUserID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "UserID"))
    Me.textUserID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
    Me.textUserID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
    Me.textUserID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
    Me.textUserID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    editorButtonxUsersUserID = New Infragistics.Win.UltraWinEditors.EditorButton
    editorButtonxUsersUserID.Key = "editorButtonxUsersUserID"
    editorButtonxUsersUserID.Tag = "editorButtonxUsersUserID"
    editorButtonxUsersUserID.Text = "..."
    Me.textUserID.ButtonsRight.Add(editorButtonxUsersUserID)
    AddHandler Me.textUserID.EditorButtonClick, AddressOf Me.CallPromptxUsersUserID
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textUserID, 1, 5)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textUserID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textUserID, 1)
    Me.textUserID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textUserID.MinimumSize = New System.Drawing.Size(119, 22)
    Me.textUserID.Size = New System.Drawing.Size(119, 22)
    '
    'label1ReasonID
    '
    Me.label1ReasonID.Location = New System.Drawing.Point(0, 0)
    Me.label1ReasonID.Name = "label1ReasonID"
    Me.label1ReasonID.TabIndex = 1
    Me.label1ReasonID.Tag = "labelReasonID"
    Me.label1ReasonID.Text = "Reason ID:"
    Me.label1ReasonID.StyleSetName = "FieldUltraLabel"
    Me.label1ReasonID.AutoSize = True
    Me.label1ReasonID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1ReasonID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1ReasonID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1ReasonID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1ReasonID, 0, 6)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1ReasonID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1ReasonID, 1)
    Me.label1ReasonID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1ReasonID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1ReasonID.Size = New System.Drawing.Size(84, 23)
    '
    'textReasonID
    '
    Me.textReasonID.Location = New System.Drawing.Point(0, 0)
    Me.textReasonID.Name = "textReasonID"
    Me.textReasonID.Tag = "ReasonID"
    Me.textReasonID.TabIndex = 0
    Me.textReasonID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textReasonID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textReasonID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textReasonID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textReasonID.Enter, AddressOf Me.numericEditor_Enter
    Me.textReasonID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "ReasonID"))
    Me.textReasonID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
    Me.textReasonID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
    Me.textReasonID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
    Me.textReasonID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    editorButtoneaReasonReasonID = New Infragistics.Win.UltraWinEditors.EditorButton
    editorButtoneaReasonReasonID.Key = "editorButtoneaReasonReasonID"
    editorButtoneaReasonReasonID.Tag = "editorButtoneaReasonReasonID"
    editorButtoneaReasonReasonID.Text = "..."
    Me.textReasonID.ButtonsRight.Add(editorButtoneaReasonReasonID)
    AddHandler Me.textReasonID.EditorButtonClick, AddressOf Me.CallPrompteaReasonReasonID
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textReasonID, 1, 6)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textReasonID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textReasonID, 1)
    Me.textReasonID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textReasonID.MinimumSize = New System.Drawing.Size(119, 22)
    Me.textReasonID.Size = New System.Drawing.Size(119, 22)
    '
    'label1TransactionComments
    '
    Me.label1TransactionComments.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionComments.Name = "label1TransactionComments"
    Me.label1TransactionComments.TabIndex = 1
    Me.label1TransactionComments.Tag = "labelTransactionComments"
    Me.label1TransactionComments.Text = "Transaction Comments:"
    Me.label1TransactionComments.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionComments.AutoSize = True
    Me.label1TransactionComments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.label1TransactionComments.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionComments.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionComments.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionComments, 0, 7)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionComments, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionComments, 1)
    Me.label1TransactionComments.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionComments.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionComments.Size = New System.Drawing.Size(162, 23)
    '
    'textTransactionComments
    '
    Me.textTransactionComments.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionComments.Name = "textTransactionComments"
    Me.textTransactionComments.Tag = "TransactionComments"
    Me.textTransactionComments.TabIndex = 0
    Me.textTransactionComments.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionComments.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionComments, Infragistics.Win.UltraWinEditors.TextEditorControlBase).ReadOnly = False
    Me.textTransactionComments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaTransaction, "TransactionComments"))
    Me.textTransactionComments.Multiline = True
    CType(Me.textTransactionComments, Infragistics.Win.UltraWinEditors.TextEditorControlBase).MaxLength = 150
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionComments, 1, 7)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionComments, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionComments, 1)
    Me.textTransactionComments.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionComments.MinimumSize = New System.Drawing.Size(576, 44)
    Me.textTransactionComments.Size = New System.Drawing.Size(576, 44)
    Me.textTransactionComments.Dock = System.Windows.Forms.DockStyle.Fill
    '
    'label1TransactionPO
    '
    Me.label1TransactionPO.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionPO.Name = "label1TransactionPO"
    Me.label1TransactionPO.TabIndex = 1
    Me.label1TransactionPO.Tag = "labelTransactionPO"
    Me.label1TransactionPO.Text = "Transaction PO:"
    Me.label1TransactionPO.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionPO.AutoSize = True
    Me.label1TransactionPO.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionPO.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionPO.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionPO.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionPO, 0, 8)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionPO, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionPO, 1)
    Me.label1TransactionPO.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionPO.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionPO.Size = New System.Drawing.Size(113, 23)
    '
    'textTransactionPO
    '
    Me.textTransactionPO.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionPO.Name = "textTransactionPO"
    Me.textTransactionPO.Tag = "TransactionPO"
    Me.textTransactionPO.TabIndex = 0
    Me.textTransactionPO.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionPO.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionPO, Infragistics.Win.UltraWinEditors.TextEditorControlBase).ReadOnly = False
    Me.textTransactionPO.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaTransaction, "TransactionPO"))
    CType(Me.textTransactionPO, Infragistics.Win.UltraWinEditors.TextEditorControlBase).MaxLength = 50
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionPO, 1, 8)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionPO, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionPO, 1)
    Me.textTransactionPO.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionPO.MinimumSize = New System.Drawing.Size(366, 22)
    Me.textTransactionPO.Size = New System.Drawing.Size(366, 22)
    '
    'label1TransactionInvoice
    '
    Me.label1TransactionInvoice.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionInvoice.Name = "label1TransactionInvoice"
    Me.label1TransactionInvoice.TabIndex = 1
    Me.label1TransactionInvoice.Tag = "labelTransactionInvoice"
    Me.label1TransactionInvoice.Text = "Transaction Invoice:"
    Me.label1TransactionInvoice.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionInvoice.AutoSize = True
    Me.label1TransactionInvoice.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionInvoice.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionInvoice.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionInvoice.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionInvoice, 0, 9)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionInvoice, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionInvoice, 1)
    Me.label1TransactionInvoice.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionInvoice.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionInvoice.Size = New System.Drawing.Size(142, 23)
    '
    'textTransactionInvoice
    '
    Me.textTransactionInvoice.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionInvoice.Name = "textTransactionInvoice"
    Me.textTransactionInvoice.Tag = "TransactionInvoice"
    Me.textTransactionInvoice.TabIndex = 0
    Me.textTransactionInvoice.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionInvoice.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionInvoice, Infragistics.Win.UltraWinEditors.TextEditorControlBase).ReadOnly = False
    Me.textTransactionInvoice.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaTransaction, "TransactionInvoice"))
    CType(Me.textTransactionInvoice, Infragistics.Win.UltraWinEditors.TextEditorControlBase).MaxLength = 50
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionInvoice, 1, 9)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionInvoice, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionInvoice, 1)
    Me.textTransactionInvoice.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionInvoice.MinimumSize = New System.Drawing.Size(366, 22)
    Me.textTransactionInvoice.Size = New System.Drawing.Size(366, 22)
    '
    'label1TransactionAssignedTo
    '
    Me.label1TransactionAssignedTo.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionAssignedTo.Name = "label1TransactionAssignedTo"
    Me.label1TransactionAssignedTo.TabIndex = 1
    Me.label1TransactionAssignedTo.Tag = "labelTransactionAssignedTo"
    Me.label1TransactionAssignedTo.Text = "Transaction Assigned To:"
    Me.label1TransactionAssignedTo.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionAssignedTo.AutoSize = True
    Me.label1TransactionAssignedTo.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionAssignedTo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionAssignedTo.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionAssignedTo.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionAssignedTo, 0, 10)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionAssignedTo, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionAssignedTo, 1)
    Me.label1TransactionAssignedTo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionAssignedTo.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionAssignedTo.Size = New System.Drawing.Size(170, 23)
    '
    'textTransactionAssignedTo
    '
    Me.textTransactionAssignedTo.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionAssignedTo.Name = "textTransactionAssignedTo"
    Me.textTransactionAssignedTo.Tag = "TransactionAssignedTo"
    Me.textTransactionAssignedTo.TabIndex = 0
    Me.textTransactionAssignedTo.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionAssignedTo.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionAssignedTo, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textTransactionAssignedTo, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textTransactionAssignedTo.Enter, AddressOf Me.numericEditor_Enter
    Me.textTransactionAssignedTo.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "TransactionAssignedTo"))
    Me.textTransactionAssignedTo.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textTransactionAssignedTo.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionAssignedTo, 1, 10)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionAssignedTo, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionAssignedTo, 1)
    Me.textTransactionAssignedTo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionAssignedTo.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textTransactionAssignedTo.Size = New System.Drawing.Size(51, 22)
    '
    'label1TransactionCost
    '
    Me.label1TransactionCost.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionCost.Name = "label1TransactionCost"
    Me.label1TransactionCost.TabIndex = 1
    Me.label1TransactionCost.Tag = "labelTransactionCost"
    Me.label1TransactionCost.Text = "Transaction Cost:"
    Me.label1TransactionCost.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionCost.AutoSize = True
    Me.label1TransactionCost.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionCost.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionCost.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionCost.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionCost, 0, 11)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionCost, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionCost, 1)
    Me.label1TransactionCost.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionCost.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionCost.Size = New System.Drawing.Size(123, 23)
    '
    'textTransactionCost
    '
    Me.textTransactionCost.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionCost.Name = "textTransactionCost"
    Me.textTransactionCost.Tag = "TransactionCost"
    Me.textTransactionCost.TabIndex = 0
    Me.textTransactionCost.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionCost.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionCost, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textTransactionCost, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textTransactionCost.Enter, AddressOf Me.numericEditor_Enter
    Me.textTransactionCost.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "TransactionCost"))
    Me.textTransactionCost.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textTransactionCost.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionCost, 1, 11)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionCost, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionCost, 1)
    Me.textTransactionCost.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionCost.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textTransactionCost.Size = New System.Drawing.Size(51, 22)
    '
    'label1TransactionAssignedType
    '
    Me.label1TransactionAssignedType.Location = New System.Drawing.Point(0, 0)
    Me.label1TransactionAssignedType.Name = "label1TransactionAssignedType"
    Me.label1TransactionAssignedType.TabIndex = 1
    Me.label1TransactionAssignedType.Tag = "labelTransactionAssignedType"
    Me.label1TransactionAssignedType.Text = "Transaction Assigned Type:"
    Me.label1TransactionAssignedType.StyleSetName = "FieldUltraLabel"
    Me.label1TransactionAssignedType.AutoSize = True
    Me.label1TransactionAssignedType.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1TransactionAssignedType.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1TransactionAssignedType.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1TransactionAssignedType.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1TransactionAssignedType, 0, 12)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1TransactionAssignedType, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1TransactionAssignedType, 1)
    Me.label1TransactionAssignedType.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1TransactionAssignedType.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1TransactionAssignedType.Size = New System.Drawing.Size(185, 23)
    '
    'textTransactionAssignedType
    '
    Me.textTransactionAssignedType.Location = New System.Drawing.Point(0, 0)
    Me.textTransactionAssignedType.Name = "textTransactionAssignedType"
    Me.textTransactionAssignedType.Tag = "TransactionAssignedType"
    Me.textTransactionAssignedType.TabIndex = 0
    Me.textTransactionAssignedType.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textTransactionAssignedType.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textTransactionAssignedType, Infragistics.Win.UltraWinEditors.TextEditorControlBase).ReadOnly = False
    Me.textTransactionAssignedType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaTransaction, "TransactionAssignedType"))
    CType(Me.textTransactionAssignedType, Infragistics.Win.UltraWinEditors.TextEditorControlBase).MaxLength = 50
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textTransactionAssignedType, 1, 12)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textTransactionAssignedType, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textTransactionAssignedType, 1)
    Me.textTransactionAssignedType.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textTransactionAssignedType.MinimumSize = New System.Drawing.Size(366, 22)
    Me.textTransactionAssignedType.Size = New System.Drawing.Size(366, 22)
    '
    'label1ContactID
    '
    Me.label1ContactID.Location = New System.Drawing.Point(0, 0)
    Me.label1ContactID.Name = "label1ContactID"
    Me.label1ContactID.TabIndex = 1
    Me.label1ContactID.Tag = "labelContactID"
    Me.label1ContactID.Text = "Contact ID:"
    Me.label1ContactID.StyleSetName = "FieldUltraLabel"
    Me.label1ContactID.AutoSize = True
    Me.label1ContactID.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1ContactID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1ContactID.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1ContactID.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaTransaction.Controls.Add(Me.label1ContactID, 0, 13)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1ContactID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1ContactID, 1)
    Me.label1ContactID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1ContactID.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1ContactID.Size = New System.Drawing.Size(86, 23)
    '
    'textContactID
    '
    Me.textContactID.Location = New System.Drawing.Point(0, 0)
    Me.textContactID.Name = "textContactID"
    Me.textContactID.Tag = "ContactID"
    Me.textContactID.TabIndex = 0
    Me.textContactID.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textContactID.MouseEnter, AddressOf Me.mouseEnter_Text
    CType(Me.textContactID, Infragistics.Win.UltraWinEditors.UltraWinEditorMaskedControlBase).ReadOnly = False
    CType(Me.textContactID, Infragistics.Win.UltraWinEditors.UltraNumericEditorBase).PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textContactID.Enter, AddressOf Me.numericEditor_Enter
    Me.textContactID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaTransaction, "ContactID"))
    Me.textContactID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
    Me.textContactID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
    Me.textContactID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
    Me.textContactID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    editorButtonxContactsContactID = New Infragistics.Win.UltraWinEditors.EditorButton
    editorButtonxContactsContactID.Key = "editorButtonxContactsContactID"
    editorButtonxContactsContactID.Tag = "editorButtonxContactsContactID"
    editorButtonxContactsContactID.Text = "..."
    Me.textContactID.ButtonsRight.Add(editorButtonxContactsContactID)
    AddHandler Me.textContactID.EditorButtonClick, AddressOf Me.CallPromptxContactsContactID
    Me.layoutManagerformeaTransaction.Controls.Add(Me.textContactID, 1, 13)
    Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textContactID, 1)
    Me.layoutManagerformeaTransaction.SetRowSpan(Me.textContactID, 1)
    Me.textContactID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textContactID.MinimumSize = New System.Drawing.Size(119, 22)
    Me.textContactID.Size = New System.Drawing.Size(119, 22)
    '
    'eaTransactionFormUserControl
    '
    Me.Controls.Add(Me.layoutManagerformeaTransaction)
    '
    'SetNullItem
    '
    Me.SetNullItem.Index = 0
    Me.SetNullItem.Text = "Set Null"
    AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
    '
    'contextMenu1
    '
    AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
    Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
    '
    'errorProvider1
    '
    Me.errorProvider1.DataSource = Me.bindingSourceeaTransaction
    '
    'errorProviderValidator1
    '
    Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
    Me.Name = "eaTransactionFormUserControl"
    Me.Text = "eaTransaction"
    Me.AutoSize = True
    Me.AutoScroll = True
    AddHandler Me.Load, AddressOf Me.eaTransactionFormUserControl_Load
    Me.layoutManagerformeaTransaction.ResumeLayout(False)
    Me.layoutManagerformeaTransaction.PerformLayout()
    CType(Me.bindingSourceeaTransaction, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionTypeID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionLocationToID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionLocationFromID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textAssetID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textUserID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textReasonID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionComments, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionPO, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionInvoice, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionAssignedTo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionCost, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textTransactionAssignedType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.textContactID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dseaTransactionDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
End Namespace
