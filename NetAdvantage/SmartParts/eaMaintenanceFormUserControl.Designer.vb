Imports System
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports Infragistics.Win.Misc
Imports ZenlaRixBusinessFramework

Namespace SmartParts
Partial Public Class eaMaintenanceFormUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If

        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim editorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMaintenanceFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMaintenance = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMaintenance = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMaintenance.SuspendLayout()
        Me.layoutManagerformeaMaintenance.AutoSize = True
        Me.layoutManagerformeaMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMaintenance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMaintenance.AutoScroll = False
        Me.layoutManagerformeaMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMaintenance.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMaintenance.ColumnCount = 2
        Me.layoutManagerformeaMaintenance.RowCount = 9
        Me.layoutManagerformeaMaintenance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMaintenance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMaintenance.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1MaintenanceOccursID = New Infragistics.Win.Misc.UltraLabel
        Me.textMaintenanceOccursID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1MaintenanceInstructions = New Infragistics.Win.Misc.UltraLabel
        Me.textMaintenanceInstructions = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1MaintenanceStartDate = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerMaintenanceStartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1MaintenanceAssignedToID = New Infragistics.Win.Misc.UltraLabel
        Me.textMaintenanceAssignedToID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1MaintenanceWarrantyEnds = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerMaintenanceWarrantyEnds = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1MaintenanceWarrantyBegins = New Infragistics.Win.Misc.UltraLabel
        Me.datePickerMaintenanceWarrantyBegins = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.label1MaintenanceWarrantyProvider = New Infragistics.Win.Misc.UltraLabel
        Me.textMaintenanceWarrantyProvider = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1MaintenanceIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkMaintenanceIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.textMaintenanceOccursID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textMaintenanceInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textMaintenanceAssignedToID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textMaintenanceWarrantyProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMaintenanceDataSet1 = New ZenlaRix.eaMaintenanceDataSet
        CType(Me.dseaMaintenanceDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaMaintenanceDataSet1
        '
        Me.dseaMaintenanceDataSet1.DataSetName = "dseaMaintenance"
        Me.dseaMaintenanceDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaMaintenance
        '
        Me.bindingSourceeaMaintenance.DataSource = Me.dseaMaintenanceDataSet1
        Me.bindingSourceeaMaintenance.DataMember = "eaMaintenance"
        CType(Me.bindingSourceeaMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1MaintenanceOccursID
        '
        Me.label1MaintenanceOccursID.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceOccursID.Name = "label1MaintenanceOccursID"
        Me.label1MaintenanceOccursID.TabIndex = 1
        Me.label1MaintenanceOccursID.Tag = "labelMaintenanceOccursID"
        Me.label1MaintenanceOccursID.Text = "MaintenanceOccurs ID:"
        Me.label1MaintenanceOccursID.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceOccursID.AutoSize = True
        Me.label1MaintenanceOccursID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceOccursID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceOccursID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceOccursID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceOccursID, 0, 0)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceOccursID, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceOccursID, 1)
        Me.label1MaintenanceOccursID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceOccursID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceOccursID.Size = New System.Drawing.Size(160, 23)
        '
        'textMaintenanceOccursID
        '
        Me.textMaintenanceOccursID.Location = New System.Drawing.Point(0, 0)
        Me.textMaintenanceOccursID.Name = "textMaintenanceOccursID"
        Me.textMaintenanceOccursID.Tag = "MaintenanceOccursID"
        Me.textMaintenanceOccursID.TabIndex = 0
        Me.textMaintenanceOccursID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMaintenanceOccursID.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textMaintenanceOccursID.ReadOnly = False
        Me.textMaintenanceOccursID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textMaintenanceOccursID.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
        Me.textMaintenanceOccursID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenance, "MaintenanceOccursID"))
        Me.textMaintenanceOccursID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textMaintenanceOccursID.MaxValue = Decimal.MaxValue
        Me.textMaintenanceOccursID.MinValue = Decimal.MinValue
        Me.textMaintenanceOccursID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton
        editorButton1.Key = "editorButtoneaMaintenanceOccursMaintenanceOccursID"
        editorButton1.Tag = "editorButtoneaMaintenanceOccursMaintenanceOccursID"
        editorButton1.Text = "..."
        Me.textMaintenanceOccursID.ButtonsRight.Add(editorButton1)
        AddHandler Me.textMaintenanceOccursID.EditorButtonClick, New Infragistics.Win.UltraWinEditors.EditorButtonEventHandler(AddressOf Me.CallPrompteaMaintenanceOccursMaintenanceOccursID)
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.textMaintenanceOccursID, 1, 0)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.textMaintenanceOccursID, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.textMaintenanceOccursID, 1)
        Me.textMaintenanceOccursID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMaintenanceOccursID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textMaintenanceOccursID.Size = New System.Drawing.Size(119, 22)
        '
        'label1MaintenanceInstructions
        '
        Me.label1MaintenanceInstructions.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceInstructions.Name = "label1MaintenanceInstructions"
        Me.label1MaintenanceInstructions.TabIndex = 1
        Me.label1MaintenanceInstructions.Tag = "labelMaintenanceInstructions"
        Me.label1MaintenanceInstructions.Text = "Maintenance Instructions:"
        Me.label1MaintenanceInstructions.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceInstructions.AutoSize = True
        Me.label1MaintenanceInstructions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1MaintenanceInstructions.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceInstructions.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceInstructions.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceInstructions, 0, 1)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceInstructions, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceInstructions, 1)
        Me.label1MaintenanceInstructions.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceInstructions.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceInstructions.Size = New System.Drawing.Size(178, 23)
        '
        'textMaintenanceInstructions
        '
        Me.textMaintenanceInstructions.Location = New System.Drawing.Point(0, 0)
        Me.textMaintenanceInstructions.Name = "textMaintenanceInstructions"
        Me.textMaintenanceInstructions.Tag = "MaintenanceInstructions"
        Me.textMaintenanceInstructions.TabIndex = 0
        Me.textMaintenanceInstructions.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMaintenanceInstructions.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textMaintenanceInstructions.ReadOnly = False
        Me.textMaintenanceInstructions.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMaintenance, "MaintenanceInstructions"))
        Me.textMaintenanceInstructions.Multiline = True
        Me.textMaintenanceInstructions.MaxLength = 250
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.textMaintenanceInstructions, 1, 1)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.textMaintenanceInstructions, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.textMaintenanceInstructions, 1)
        Me.textMaintenanceInstructions.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMaintenanceInstructions.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textMaintenanceInstructions.Size = New System.Drawing.Size(576, 66)
        Me.textMaintenanceInstructions.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'label1MaintenanceStartDate
        '
        Me.label1MaintenanceStartDate.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceStartDate.Name = "label1MaintenanceStartDate"
        Me.label1MaintenanceStartDate.TabIndex = 1
        Me.label1MaintenanceStartDate.Tag = "labelMaintenanceStartDate"
        Me.label1MaintenanceStartDate.Text = "Maintenance Start Date:"
        Me.label1MaintenanceStartDate.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceStartDate.AutoSize = True
        Me.label1MaintenanceStartDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceStartDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceStartDate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceStartDate.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceStartDate, 0, 2)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceStartDate, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceStartDate, 1)
        Me.label1MaintenanceStartDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceStartDate.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceStartDate.Size = New System.Drawing.Size(166, 23)
        '
        'datePickerMaintenanceStartDate
        '
        Me.datePickerMaintenanceStartDate.Location = New System.Drawing.Point(0, 0)
        Me.datePickerMaintenanceStartDate.Name = "datePickerMaintenanceStartDate"
        Me.datePickerMaintenanceStartDate.Tag = "MaintenanceStartDate"
        Me.datePickerMaintenanceStartDate.TabIndex = 0
        Me.datePickerMaintenanceStartDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerMaintenanceStartDate.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.datePickerMaintenanceStartDate.Enabled = True
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.datePickerMaintenanceStartDate, 1, 2)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.datePickerMaintenanceStartDate, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.datePickerMaintenanceStartDate, 1)
        Me.datePickerMaintenanceStartDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerMaintenanceStartDate.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerMaintenanceStartDate.Size = New System.Drawing.Size(100, 22)
        '
        'label1MaintenanceAssignedToID
        '
        Me.label1MaintenanceAssignedToID.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceAssignedToID.Name = "label1MaintenanceAssignedToID"
        Me.label1MaintenanceAssignedToID.TabIndex = 1
        Me.label1MaintenanceAssignedToID.Tag = "labelMaintenanceAssignedToID"
        Me.label1MaintenanceAssignedToID.Text = "Maintenance Assigned To ID - Client ID:"
        Me.label1MaintenanceAssignedToID.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceAssignedToID.AutoSize = True
        Me.label1MaintenanceAssignedToID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceAssignedToID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceAssignedToID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceAssignedToID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceAssignedToID, 0, 3)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceAssignedToID, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceAssignedToID, 1)
        Me.label1MaintenanceAssignedToID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceAssignedToID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceAssignedToID.Size = New System.Drawing.Size(263, 23)
        '
        'textMaintenanceAssignedToID
        '
        Me.textMaintenanceAssignedToID.Location = New System.Drawing.Point(0, 0)
        Me.textMaintenanceAssignedToID.Name = "textMaintenanceAssignedToID"
        Me.textMaintenanceAssignedToID.Tag = "MaintenanceAssignedToID"
        Me.textMaintenanceAssignedToID.TabIndex = 0
        Me.textMaintenanceAssignedToID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMaintenanceAssignedToID.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textMaintenanceAssignedToID.ReadOnly = False
        Me.textMaintenanceAssignedToID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textMaintenanceAssignedToID.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
        Me.textMaintenanceAssignedToID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenance, "MaintenanceAssignedToID"))
        Me.textMaintenanceAssignedToID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textMaintenanceAssignedToID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.textMaintenanceAssignedToID, 1, 3)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.textMaintenanceAssignedToID, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.textMaintenanceAssignedToID, 1)
        Me.textMaintenanceAssignedToID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMaintenanceAssignedToID.MinimumSize = New System.Drawing.Size(51, 22)
        Me.textMaintenanceAssignedToID.Size = New System.Drawing.Size(51, 22)
        '
        'label1MaintenanceWarrantyEnds
        '
        Me.label1MaintenanceWarrantyEnds.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceWarrantyEnds.Name = "label1MaintenanceWarrantyEnds"
        Me.label1MaintenanceWarrantyEnds.TabIndex = 1
        Me.label1MaintenanceWarrantyEnds.Tag = "labelMaintenanceWarrantyEnds"
        Me.label1MaintenanceWarrantyEnds.Text = "Maintenance Warranty Ends:"
        Me.label1MaintenanceWarrantyEnds.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceWarrantyEnds.AutoSize = True
        Me.label1MaintenanceWarrantyEnds.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceWarrantyEnds.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceWarrantyEnds.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceWarrantyEnds.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceWarrantyEnds, 0, 4)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceWarrantyEnds, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceWarrantyEnds, 1)
        Me.label1MaintenanceWarrantyEnds.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceWarrantyEnds.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceWarrantyEnds.Size = New System.Drawing.Size(194, 23)
        '
        'datePickerMaintenanceWarrantyEnds
        '
        Me.datePickerMaintenanceWarrantyEnds.Location = New System.Drawing.Point(0, 0)
        Me.datePickerMaintenanceWarrantyEnds.Name = "datePickerMaintenanceWarrantyEnds"
        Me.datePickerMaintenanceWarrantyEnds.Tag = "MaintenanceWarrantyEnds"
        Me.datePickerMaintenanceWarrantyEnds.TabIndex = 0
        Me.datePickerMaintenanceWarrantyEnds.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerMaintenanceWarrantyEnds.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.datePickerMaintenanceWarrantyEnds.Enabled = True
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.datePickerMaintenanceWarrantyEnds, 1, 4)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.datePickerMaintenanceWarrantyEnds, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.datePickerMaintenanceWarrantyEnds, 1)
        Me.datePickerMaintenanceWarrantyEnds.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerMaintenanceWarrantyEnds.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerMaintenanceWarrantyEnds.Size = New System.Drawing.Size(100, 22)
        '
        'label1MaintenanceWarrantyBegins
        '
        Me.label1MaintenanceWarrantyBegins.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceWarrantyBegins.Name = "label1MaintenanceWarrantyBegins"
        Me.label1MaintenanceWarrantyBegins.TabIndex = 1
        Me.label1MaintenanceWarrantyBegins.Tag = "labelMaintenanceWarrantyBegins"
        Me.label1MaintenanceWarrantyBegins.Text = "Maintenance Warranty Begins:"
        Me.label1MaintenanceWarrantyBegins.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceWarrantyBegins.AutoSize = True
        Me.label1MaintenanceWarrantyBegins.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceWarrantyBegins.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceWarrantyBegins.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceWarrantyBegins.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceWarrantyBegins, 0, 5)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceWarrantyBegins, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceWarrantyBegins, 1)
        Me.label1MaintenanceWarrantyBegins.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceWarrantyBegins.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceWarrantyBegins.Size = New System.Drawing.Size(206, 23)
        '
        'datePickerMaintenanceWarrantyBegins
        '
        Me.datePickerMaintenanceWarrantyBegins.Location = New System.Drawing.Point(0, 0)
        Me.datePickerMaintenanceWarrantyBegins.Name = "datePickerMaintenanceWarrantyBegins"
        Me.datePickerMaintenanceWarrantyBegins.Tag = "MaintenanceWarrantyBegins"
        Me.datePickerMaintenanceWarrantyBegins.TabIndex = 0
        Me.datePickerMaintenanceWarrantyBegins.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.datePickerMaintenanceWarrantyBegins.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.datePickerMaintenanceWarrantyBegins.Enabled = True
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.datePickerMaintenanceWarrantyBegins, 1, 5)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.datePickerMaintenanceWarrantyBegins, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.datePickerMaintenanceWarrantyBegins, 1)
        Me.datePickerMaintenanceWarrantyBegins.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.datePickerMaintenanceWarrantyBegins.MinimumSize = New System.Drawing.Size(100, 22)
        Me.datePickerMaintenanceWarrantyBegins.Size = New System.Drawing.Size(100, 22)
        '
        'label1MaintenanceWarrantyProvider
        '
        Me.label1MaintenanceWarrantyProvider.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceWarrantyProvider.Name = "label1MaintenanceWarrantyProvider"
        Me.label1MaintenanceWarrantyProvider.TabIndex = 1
        Me.label1MaintenanceWarrantyProvider.Tag = "labelMaintenanceWarrantyProvider"
        Me.label1MaintenanceWarrantyProvider.Text = "Maintenance Warranty Provider:"
        Me.label1MaintenanceWarrantyProvider.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceWarrantyProvider.AutoSize = True
        Me.label1MaintenanceWarrantyProvider.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceWarrantyProvider.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceWarrantyProvider.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceWarrantyProvider.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceWarrantyProvider, 0, 6)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceWarrantyProvider, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceWarrantyProvider, 1)
        Me.label1MaintenanceWarrantyProvider.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceWarrantyProvider.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceWarrantyProvider.Size = New System.Drawing.Size(217, 23)
        '
        'textMaintenanceWarrantyProvider
        '
        Me.textMaintenanceWarrantyProvider.Location = New System.Drawing.Point(0, 0)
        Me.textMaintenanceWarrantyProvider.Name = "textMaintenanceWarrantyProvider"
        Me.textMaintenanceWarrantyProvider.Tag = "MaintenanceWarrantyProvider"
        Me.textMaintenanceWarrantyProvider.TabIndex = 0
        Me.textMaintenanceWarrantyProvider.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMaintenanceWarrantyProvider.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.textMaintenanceWarrantyProvider.ReadOnly = False
        Me.textMaintenanceWarrantyProvider.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMaintenance, "MaintenanceWarrantyProvider"))
        Me.textMaintenanceWarrantyProvider.MaxLength = 50
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.textMaintenanceWarrantyProvider, 1, 6)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.textMaintenanceWarrantyProvider, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.textMaintenanceWarrantyProvider, 1)
        Me.textMaintenanceWarrantyProvider.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMaintenanceWarrantyProvider.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textMaintenanceWarrantyProvider.Size = New System.Drawing.Size(366, 22)
        '
        'label1MaintenanceIsActive
        '
        Me.label1MaintenanceIsActive.Location = New System.Drawing.Point(0, 0)
        Me.label1MaintenanceIsActive.Name = "label1MaintenanceIsActive"
        Me.label1MaintenanceIsActive.TabIndex = 1
        Me.label1MaintenanceIsActive.Tag = "labelMaintenanceIsActive"
        Me.label1MaintenanceIsActive.Text = "Maintenace Is Active:"
        Me.label1MaintenanceIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1MaintenanceIsActive.AutoSize = True
        Me.label1MaintenanceIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MaintenanceIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MaintenanceIsActive.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MaintenanceIsActive.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.label1MaintenanceIsActive, 0, 7)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.label1MaintenanceIsActive, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.label1MaintenanceIsActive, 1)
        Me.label1MaintenanceIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MaintenanceIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MaintenanceIsActive.Size = New System.Drawing.Size(149, 23)
        '
        'checkMaintenanceIsActive
        '
        Me.checkMaintenanceIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkMaintenanceIsActive.Name = "checkMaintenanceIsActive"
        Me.checkMaintenanceIsActive.Tag = "MaintenanceIsActive"
        Me.checkMaintenanceIsActive.TabIndex = 0
        Me.checkMaintenanceIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkMaintenanceIsActive.MouseEnter, New System.EventHandler(AddressOf Me.mouseEnter_Text)
        Me.checkMaintenanceIsActive.Enabled = True
        Me.layoutManagerformeaMaintenance.Controls.Add(Me.checkMaintenanceIsActive, 1, 7)
        Me.layoutManagerformeaMaintenance.SetColumnSpan(Me.checkMaintenanceIsActive, 1)
        Me.layoutManagerformeaMaintenance.SetRowSpan(Me.checkMaintenanceIsActive, 1)
        Me.checkMaintenanceIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkMaintenanceIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkMaintenanceIsActive.Size = New System.Drawing.Size(13, 13)
        '
        'eaMaintenanceFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaMaintenance)
        '
        'SetNullItem
        '
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, New System.EventHandler(AddressOf Me.SetNullItem_Click)
        '
        'contextMenu1
        '
        AddHandler Me.contextMenu1.Popup, New System.EventHandler(AddressOf Me.contextMenu1_Popup)
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        '
        'errorProvider1
        '
        Me.errorProvider1.DataSource = Me.bindingSourceeaMaintenance
        '
        'errorProviderValidator1
        '
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        '
        'eaMaintenanceFormUserControl
        '
        Me.Name = "eaMaintenanceFormUserControl"
        Me.Text = "eaMaintenance"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaMaintenanceFormUserControl_Load)
        Me.layoutManagerformeaMaintenance.ResumeLayout(False)
        Me.layoutManagerformeaMaintenance.PerformLayout()
        CType(Me.bindingSourceeaMaintenance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMaintenanceOccursID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMaintenanceInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMaintenanceAssignedToID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMaintenanceWarrantyProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMaintenanceDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu

    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator


    Private bindingSourceeaMaintenance As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaMaintenance As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents label1MaintenanceOccursID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1MaintenanceInstructions As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceInstructions As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1MaintenanceStartDate As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerMaintenanceStartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1MaintenanceAssignedToID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceAssignedToID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1MaintenanceWarrantyEnds As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerMaintenanceWarrantyEnds As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1MaintenanceWarrantyBegins As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents datePickerMaintenanceWarrantyBegins As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Protected WithEvents label1MaintenanceWarrantyProvider As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceWarrantyProvider As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1MaintenanceIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkMaintenanceIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    Private dseaMaintenanceDataSet1 As ZenlaRix.eaMaintenanceDataSet
End Class
End Namespace
