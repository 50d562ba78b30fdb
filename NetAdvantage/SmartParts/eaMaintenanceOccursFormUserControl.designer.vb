Namespace SmartParts
Partial Public Class eaMaintenanceOccursFormUserControl
  Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

  Private components As System.ComponentModel.IContainer = Nothing

  Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
  Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
  Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
  Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
  Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
  Private bindingSourceeaMaintenanceOccurs As System.Windows.Forms.BindingSource

  Protected layoutManagerformeaMaintenanceOccurs As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1MaintenanceOccursDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1MaintenanceOccursNoOfDays As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursNoOfDays As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1MaintenanceOccursNoOfMonths As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursNoOfMonths As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1MaintenanceOccursIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkMaintenanceOccursIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1MaintenanceOccursDayOfTheWeek As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursDayOfTheWeek As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1MaintenanceOccursNoOfWeeks As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursNoOfWeeks As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1MaintenanceOccursUseMonthMethod1 As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkMaintenanceOccursUseMonthMethod1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1MaintenanceOccursTabSelected As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMaintenanceOccursTabSelected As Infragistics.Win.UltraWinEditors.UltraNumericEditor
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If components IsNot Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMaintenanceOccursFormUserControl))
    Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
    Me.SetNullItem = New System.Windows.Forms.MenuItem()
    Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
    Me.bindingSourceeaMaintenanceOccurs = New System.Windows.Forms.BindingSource(Me.components)
    CType(Me.bindingSourceeaMaintenanceOccurs, System.ComponentModel.ISupportInitialize).BeginInit
    Me.layoutManagerformeaMaintenanceOccurs = New System.Windows.Forms.TableLayoutPanel
    Me.layoutManagerformeaMaintenanceOccurs.SuspendLayout
    Me.layoutManagerformeaMaintenanceOccurs.AutoSize = true
    Me.layoutManagerformeaMaintenanceOccurs.Dock = System.Windows.Forms.DockStyle.Fill
    Me.layoutManagerformeaMaintenanceOccurs.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.layoutManagerformeaMaintenanceOccurs.AutoScroll = false
    Me.layoutManagerformeaMaintenanceOccurs.Location = New System.Drawing.Point(0, 0)
    Me.layoutManagerformeaMaintenanceOccurs.Size = New System.Drawing.Size(0, 0)
    Me.layoutManagerformeaMaintenanceOccurs.ColumnCount = 2
    Me.layoutManagerformeaMaintenanceOccurs.RowCount = 9
    Me.layoutManagerformeaMaintenanceOccurs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
    Me.layoutManagerformeaMaintenanceOccurs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.layoutManagerformeaMaintenanceOccurs.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.label1MaintenanceOccursDescription = New Infragistics.Win.Misc.UltraLabel
    Me.textMaintenanceOccursDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.label1MaintenanceOccursNoOfDays = New Infragistics.Win.Misc.UltraLabel
    Me.textMaintenanceOccursNoOfDays = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1MaintenanceOccursNoOfMonths = New Infragistics.Win.Misc.UltraLabel
    Me.textMaintenanceOccursNoOfMonths = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1MaintenanceOccursIsActive = New Infragistics.Win.Misc.UltraLabel
    Me.checkMaintenanceOccursIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.label1MaintenanceOccursDayOfTheWeek = New Infragistics.Win.Misc.UltraLabel
    Me.textMaintenanceOccursDayOfTheWeek = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1MaintenanceOccursNoOfWeeks = New Infragistics.Win.Misc.UltraLabel
    Me.textMaintenanceOccursNoOfWeeks = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.label1MaintenanceOccursUseMonthMethod1 = New Infragistics.Win.Misc.UltraLabel
    Me.checkMaintenanceOccursUseMonthMethod1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.label1MaintenanceOccursTabSelected = New Infragistics.Win.Misc.UltraLabel
    Me.textMaintenanceOccursTabSelected = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    CType(Me.textMaintenanceOccursDescription,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.textMaintenanceOccursNoOfDays,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.textMaintenanceOccursNoOfMonths,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.textMaintenanceOccursDayOfTheWeek,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.textMaintenanceOccursNoOfWeeks,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.textMaintenanceOccursTabSelected,System.ComponentModel.ISupportInitialize).BeginInit
    Me.dseaMaintenanceOccursDataSet1 = New ZenlaRix.eaMaintenanceOccursDataSet
    CType(Me.dseaMaintenanceOccursDataSet1,System.ComponentModel.ISupportInitialize).BeginInit
    Me.SuspendLayout
    '
    'eaMaintenanceOccursDataSet
    '
    Me.dseaMaintenanceOccursDataSet1.DataSetName = "dseaMaintenanceOccurs"
    Me.dseaMaintenanceOccursDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
    '
    'bindingSourceeaMaintenanceOccurs
    '
    Me.bindingSourceeaMaintenanceOccurs.DataSource = Me.dseaMaintenanceOccursDataSet1
    Me.bindingSourceeaMaintenanceOccurs.DataMember = "eaMaintenanceOccurs"
    CType(Me.bindingSourceeaMaintenanceOccurs, System.ComponentModel.ISupportInitialize).BeginInit
    '
    'label1MaintenanceOccursDescription
    '
    Me.label1MaintenanceOccursDescription.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursDescription.Name = "label1MaintenanceOccursDescription"
    Me.label1MaintenanceOccursDescription.TabIndex = 1
    Me.label1MaintenanceOccursDescription.Tag = "labelMaintenanceOccursDescription"
    Me.label1MaintenanceOccursDescription.Text = "MaintenanceOccurs Description:"
    Me.label1MaintenanceOccursDescription.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursDescription.AutoSize = true
    Me.label1MaintenanceOccursDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursDescription.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursDescription.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursDescription, 0, 0)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursDescription, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursDescription, 1)
    Me.label1MaintenanceOccursDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursDescription.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursDescription.Size = New System.Drawing.Size(215, 23)
    '
    'textMaintenanceOccursDescription
    '
    Me.textMaintenanceOccursDescription.Location = New System.Drawing.Point(0, 0)
    Me.textMaintenanceOccursDescription.Name = "textMaintenanceOccursDescription"
    Me.textMaintenanceOccursDescription.Tag = "MaintenanceOccursDescription"
    Me.textMaintenanceOccursDescription.TabIndex = 0
    Me.textMaintenanceOccursDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textMaintenanceOccursDescription.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.textMaintenanceOccursDescription.ReadOnly = false
    Me.textMaintenanceOccursDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMaintenanceOccurs, "MaintenanceOccursDescription"))
    Me.textMaintenanceOccursDescription.MaxLength = 50
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.textMaintenanceOccursDescription, 1, 0)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.textMaintenanceOccursDescription, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.textMaintenanceOccursDescription, 1)
    Me.textMaintenanceOccursDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textMaintenanceOccursDescription.MinimumSize = New System.Drawing.Size(366, 22)
    Me.textMaintenanceOccursDescription.Size = New System.Drawing.Size(366, 22)
    '
    'label1MaintenanceOccursNoOfDays
    '
    Me.label1MaintenanceOccursNoOfDays.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursNoOfDays.Name = "label1MaintenanceOccursNoOfDays"
    Me.label1MaintenanceOccursNoOfDays.TabIndex = 1
    Me.label1MaintenanceOccursNoOfDays.Tag = "labelMaintenanceOccursNoOfDays"
    Me.label1MaintenanceOccursNoOfDays.Text = "MaintenanceOccurs No Of Days:"
    Me.label1MaintenanceOccursNoOfDays.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursNoOfDays.AutoSize = true
    Me.label1MaintenanceOccursNoOfDays.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursNoOfDays.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursNoOfDays.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursNoOfDays.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursNoOfDays, 0, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursNoOfDays, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursNoOfDays, 1)
    Me.label1MaintenanceOccursNoOfDays.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursNoOfDays.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursNoOfDays.Size = New System.Drawing.Size(213, 23)
    '
    'textMaintenanceOccursNoOfDays
    '
    Me.textMaintenanceOccursNoOfDays.Location = New System.Drawing.Point(0, 0)
    Me.textMaintenanceOccursNoOfDays.Name = "textMaintenanceOccursNoOfDays"
    Me.textMaintenanceOccursNoOfDays.Tag = "MaintenanceOccursNoOfDays"
    Me.textMaintenanceOccursNoOfDays.TabIndex = 0
    Me.textMaintenanceOccursNoOfDays.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textMaintenanceOccursNoOfDays.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.textMaintenanceOccursNoOfDays.ReadOnly = false
    Me.textMaintenanceOccursNoOfDays.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textMaintenanceOccursNoOfDays.Enter, AddressOf Me.numericEditor_Enter
    Me.textMaintenanceOccursNoOfDays.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenanceOccurs, "MaintenanceOccursNoOfDays"))
    Me.textMaintenanceOccursNoOfDays.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textMaintenanceOccursNoOfDays.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.textMaintenanceOccursNoOfDays, 1, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.textMaintenanceOccursNoOfDays, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.textMaintenanceOccursNoOfDays, 1)
    Me.textMaintenanceOccursNoOfDays.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textMaintenanceOccursNoOfDays.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textMaintenanceOccursNoOfDays.Size = New System.Drawing.Size(51, 22)
    '
    'label1MaintenanceOccursNoOfMonths
    '
    Me.label1MaintenanceOccursNoOfMonths.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursNoOfMonths.Name = "label1MaintenanceOccursNoOfMonths"
    Me.label1MaintenanceOccursNoOfMonths.TabIndex = 1
    Me.label1MaintenanceOccursNoOfMonths.Tag = "labelMaintenanceOccursNoOfMonths"
    Me.label1MaintenanceOccursNoOfMonths.Text = "MaintenanceOccurs No Of Months:"
    Me.label1MaintenanceOccursNoOfMonths.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursNoOfMonths.AutoSize = true
    Me.label1MaintenanceOccursNoOfMonths.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursNoOfMonths.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursNoOfMonths.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursNoOfMonths.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursNoOfMonths, 0, 2)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursNoOfMonths, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursNoOfMonths, 1)
    Me.label1MaintenanceOccursNoOfMonths.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursNoOfMonths.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursNoOfMonths.Size = New System.Drawing.Size(229, 23)
    '
    'textMaintenanceOccursNoOfMonths
    '
    Me.textMaintenanceOccursNoOfMonths.Location = New System.Drawing.Point(0, 0)
    Me.textMaintenanceOccursNoOfMonths.Name = "textMaintenanceOccursNoOfMonths"
    Me.textMaintenanceOccursNoOfMonths.Tag = "MaintenanceOccursNoOfMonths"
    Me.textMaintenanceOccursNoOfMonths.TabIndex = 0
    Me.textMaintenanceOccursNoOfMonths.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textMaintenanceOccursNoOfMonths.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.textMaintenanceOccursNoOfMonths.ReadOnly = false
    Me.textMaintenanceOccursNoOfMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textMaintenanceOccursNoOfMonths.Enter, AddressOf Me.numericEditor_Enter
    Me.textMaintenanceOccursNoOfMonths.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenanceOccurs, "MaintenanceOccursNoOfMonths"))
    Me.textMaintenanceOccursNoOfMonths.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textMaintenanceOccursNoOfMonths.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.textMaintenanceOccursNoOfMonths, 1, 2)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.textMaintenanceOccursNoOfMonths, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.textMaintenanceOccursNoOfMonths, 1)
    Me.textMaintenanceOccursNoOfMonths.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textMaintenanceOccursNoOfMonths.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textMaintenanceOccursNoOfMonths.Size = New System.Drawing.Size(51, 22)
    '
    'label1MaintenanceOccursIsActive
    '
    Me.label1MaintenanceOccursIsActive.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursIsActive.Name = "label1MaintenanceOccursIsActive"
    Me.label1MaintenanceOccursIsActive.TabIndex = 1
    Me.label1MaintenanceOccursIsActive.Tag = "labelMaintenanceOccursIsActive"
    Me.label1MaintenanceOccursIsActive.Text = "Maintenace Is Active:"
    Me.label1MaintenanceOccursIsActive.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursIsActive.AutoSize = true
    Me.label1MaintenanceOccursIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursIsActive.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursIsActive.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursIsActive, 0, 3)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursIsActive, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursIsActive, 1)
    Me.label1MaintenanceOccursIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursIsActive.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursIsActive.Size = New System.Drawing.Size(149, 23)
    '
    'checkMaintenanceOccursIsActive
    '
    Me.checkMaintenanceOccursIsActive.Location = New System.Drawing.Point(0, 0)
    Me.checkMaintenanceOccursIsActive.Name = "checkMaintenanceOccursIsActive"
    Me.checkMaintenanceOccursIsActive.Tag = "MaintenanceOccursIsActive"
    Me.checkMaintenanceOccursIsActive.TabIndex = 0
    Me.checkMaintenanceOccursIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.checkMaintenanceOccursIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.checkMaintenanceOccursIsActive.Enabled = true
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.checkMaintenanceOccursIsActive, 1, 3)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.checkMaintenanceOccursIsActive, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.checkMaintenanceOccursIsActive, 1)
    Me.checkMaintenanceOccursIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.checkMaintenanceOccursIsActive.MinimumSize = New System.Drawing.Size(13, 13)
    Me.checkMaintenanceOccursIsActive.Size = New System.Drawing.Size(13, 13)
    '
    'label1MaintenanceOccursDayOfTheWeek
    '
    Me.label1MaintenanceOccursDayOfTheWeek.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursDayOfTheWeek.Name = "label1MaintenanceOccursDayOfTheWeek"
    Me.label1MaintenanceOccursDayOfTheWeek.TabIndex = 1
    Me.label1MaintenanceOccursDayOfTheWeek.Tag = "labelMaintenanceOccursDayOfTheWeek"
    Me.label1MaintenanceOccursDayOfTheWeek.Text = "Maintenace Occurs Day Of The Week:"
    Me.label1MaintenanceOccursDayOfTheWeek.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursDayOfTheWeek.AutoSize = true
    Me.label1MaintenanceOccursDayOfTheWeek.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursDayOfTheWeek.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursDayOfTheWeek.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursDayOfTheWeek.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursDayOfTheWeek, 0, 4)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursDayOfTheWeek, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursDayOfTheWeek, 1)
    Me.label1MaintenanceOccursDayOfTheWeek.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursDayOfTheWeek.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursDayOfTheWeek.Size = New System.Drawing.Size(247, 23)
    '
    'textMaintenanceOccursDayOfTheWeek
    '
    Me.textMaintenanceOccursDayOfTheWeek.Location = New System.Drawing.Point(0, 0)
    Me.textMaintenanceOccursDayOfTheWeek.Name = "textMaintenanceOccursDayOfTheWeek"
    Me.textMaintenanceOccursDayOfTheWeek.Tag = "MaintenanceOccursDayOfTheWeek"
    Me.textMaintenanceOccursDayOfTheWeek.TabIndex = 0
    Me.textMaintenanceOccursDayOfTheWeek.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textMaintenanceOccursDayOfTheWeek.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.textMaintenanceOccursDayOfTheWeek.ReadOnly = false
    Me.textMaintenanceOccursDayOfTheWeek.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textMaintenanceOccursDayOfTheWeek.Enter, AddressOf Me.numericEditor_Enter
    Me.textMaintenanceOccursDayOfTheWeek.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenanceOccurs, "MaintenanceOccursDayOfTheWeek"))
    Me.textMaintenanceOccursDayOfTheWeek.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textMaintenanceOccursDayOfTheWeek.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.textMaintenanceOccursDayOfTheWeek, 1, 4)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.textMaintenanceOccursDayOfTheWeek, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.textMaintenanceOccursDayOfTheWeek, 1)
    Me.textMaintenanceOccursDayOfTheWeek.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textMaintenanceOccursDayOfTheWeek.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textMaintenanceOccursDayOfTheWeek.Size = New System.Drawing.Size(51, 22)
    '
    'label1MaintenanceOccursNoOfWeeks
    '
    Me.label1MaintenanceOccursNoOfWeeks.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursNoOfWeeks.Name = "label1MaintenanceOccursNoOfWeeks"
    Me.label1MaintenanceOccursNoOfWeeks.TabIndex = 1
    Me.label1MaintenanceOccursNoOfWeeks.Tag = "labelMaintenanceOccursNoOfWeeks"
    Me.label1MaintenanceOccursNoOfWeeks.Text = "Maintenance Occurs No Of Weeks:"
    Me.label1MaintenanceOccursNoOfWeeks.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursNoOfWeeks.AutoSize = true
    Me.label1MaintenanceOccursNoOfWeeks.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursNoOfWeeks.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursNoOfWeeks.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursNoOfWeeks.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursNoOfWeeks, 0, 5)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursNoOfWeeks, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursNoOfWeeks, 1)
    Me.label1MaintenanceOccursNoOfWeeks.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursNoOfWeeks.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursNoOfWeeks.Size = New System.Drawing.Size(228, 23)
    '
    'textMaintenanceOccursNoOfWeeks
    '
    Me.textMaintenanceOccursNoOfWeeks.Location = New System.Drawing.Point(0, 0)
    Me.textMaintenanceOccursNoOfWeeks.Name = "textMaintenanceOccursNoOfWeeks"
    Me.textMaintenanceOccursNoOfWeeks.Tag = "MaintenanceOccursNoOfWeeks"
    Me.textMaintenanceOccursNoOfWeeks.TabIndex = 0
    Me.textMaintenanceOccursNoOfWeeks.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textMaintenanceOccursNoOfWeeks.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.textMaintenanceOccursNoOfWeeks.ReadOnly = false
    Me.textMaintenanceOccursNoOfWeeks.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textMaintenanceOccursNoOfWeeks.Enter, AddressOf Me.numericEditor_Enter
    Me.textMaintenanceOccursNoOfWeeks.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenanceOccurs, "MaintenanceOccursNoOfWeeks"))
    Me.textMaintenanceOccursNoOfWeeks.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textMaintenanceOccursNoOfWeeks.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.textMaintenanceOccursNoOfWeeks, 1, 5)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.textMaintenanceOccursNoOfWeeks, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.textMaintenanceOccursNoOfWeeks, 1)
    Me.textMaintenanceOccursNoOfWeeks.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textMaintenanceOccursNoOfWeeks.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textMaintenanceOccursNoOfWeeks.Size = New System.Drawing.Size(51, 22)
    '
    'label1MaintenanceOccursUseMonthMethod1
    '
    Me.label1MaintenanceOccursUseMonthMethod1.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursUseMonthMethod1.Name = "label1MaintenanceOccursUseMonthMethod1"
    Me.label1MaintenanceOccursUseMonthMethod1.TabIndex = 1
    Me.label1MaintenanceOccursUseMonthMethod1.Tag = "labelMaintenanceOccursUseMonthMethod1"
    Me.label1MaintenanceOccursUseMonthMethod1.Text = "Maintenance Occurs Use Month Method1:"
    Me.label1MaintenanceOccursUseMonthMethod1.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursUseMonthMethod1.AutoSize = true
    Me.label1MaintenanceOccursUseMonthMethod1.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursUseMonthMethod1.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursUseMonthMethod1.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursUseMonthMethod1.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursUseMonthMethod1, 0, 6)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursUseMonthMethod1, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursUseMonthMethod1, 1)
    Me.label1MaintenanceOccursUseMonthMethod1.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursUseMonthMethod1.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursUseMonthMethod1.Size = New System.Drawing.Size(272, 23)
    '
    'checkMaintenanceOccursUseMonthMethod1
    '
    Me.checkMaintenanceOccursUseMonthMethod1.Location = New System.Drawing.Point(0, 0)
    Me.checkMaintenanceOccursUseMonthMethod1.Name = "checkMaintenanceOccursUseMonthMethod1"
    Me.checkMaintenanceOccursUseMonthMethod1.Tag = "MaintenanceOccursUseMonthMethod1"
    Me.checkMaintenanceOccursUseMonthMethod1.TabIndex = 0
    Me.checkMaintenanceOccursUseMonthMethod1.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.checkMaintenanceOccursUseMonthMethod1.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.checkMaintenanceOccursUseMonthMethod1.Enabled = true
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.checkMaintenanceOccursUseMonthMethod1, 1, 6)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.checkMaintenanceOccursUseMonthMethod1, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.checkMaintenanceOccursUseMonthMethod1, 1)
    Me.checkMaintenanceOccursUseMonthMethod1.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.checkMaintenanceOccursUseMonthMethod1.MinimumSize = New System.Drawing.Size(13, 13)
    Me.checkMaintenanceOccursUseMonthMethod1.Size = New System.Drawing.Size(13, 13)
    '
    'label1MaintenanceOccursTabSelected
    '
    Me.label1MaintenanceOccursTabSelected.Location = New System.Drawing.Point(0, 0)
    Me.label1MaintenanceOccursTabSelected.Name = "label1MaintenanceOccursTabSelected"
    Me.label1MaintenanceOccursTabSelected.TabIndex = 1
    Me.label1MaintenanceOccursTabSelected.Tag = "labelMaintenanceOccursTabSelected"
    Me.label1MaintenanceOccursTabSelected.Text = "Maintenance Occurs Tab Selected:"
    Me.label1MaintenanceOccursTabSelected.StyleSetName = "FieldUltraLabel"
    Me.label1MaintenanceOccursTabSelected.AutoSize = true
    Me.label1MaintenanceOccursTabSelected.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.label1MaintenanceOccursTabSelected.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
    Me.label1MaintenanceOccursTabSelected.Appearance.ForeColor = System.Drawing.Color.Black
    Me.label1MaintenanceOccursTabSelected.BackColor = System.Drawing.Color.Transparent
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.label1MaintenanceOccursTabSelected, 0, 7)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.label1MaintenanceOccursTabSelected, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.label1MaintenanceOccursTabSelected, 1)
    Me.label1MaintenanceOccursTabSelected.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
    Me.label1MaintenanceOccursTabSelected.MinimumSize = New System.Drawing.Size(0, 0)
    Me.label1MaintenanceOccursTabSelected.Size = New System.Drawing.Size(227, 23)
    '
    'textMaintenanceOccursTabSelected
    '
    Me.textMaintenanceOccursTabSelected.Location = New System.Drawing.Point(0, 0)
    Me.textMaintenanceOccursTabSelected.Name = "textMaintenanceOccursTabSelected"
    Me.textMaintenanceOccursTabSelected.Tag = "MaintenanceOccursTabSelected"
    Me.textMaintenanceOccursTabSelected.TabIndex = 0
    Me.textMaintenanceOccursTabSelected.Anchor = System.Windows.Forms.AnchorStyles.Left
    AddHandler Me.textMaintenanceOccursTabSelected.MouseEnter, AddressOf Me.mouseEnter_Text
    Me.textMaintenanceOccursTabSelected.ReadOnly = false
    Me.textMaintenanceOccursTabSelected.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    AddHandler Me.textMaintenanceOccursTabSelected.Enter, AddressOf Me.numericEditor_Enter
    Me.textMaintenanceOccursTabSelected.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMaintenanceOccurs, "MaintenanceOccursTabSelected"))
    Me.textMaintenanceOccursTabSelected.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
    Me.textMaintenanceOccursTabSelected.MaskInput = "{LOC}-nnnnn"
    Me.layoutManagerformeaMaintenanceOccurs.Controls.Add(Me.textMaintenanceOccursTabSelected, 1, 7)
    Me.layoutManagerformeaMaintenanceOccurs.SetColumnSpan(Me.textMaintenanceOccursTabSelected, 1)
    Me.layoutManagerformeaMaintenanceOccurs.SetRowSpan(Me.textMaintenanceOccursTabSelected, 1)
    Me.textMaintenanceOccursTabSelected.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
    Me.textMaintenanceOccursTabSelected.MinimumSize = New System.Drawing.Size(51, 22)
    Me.textMaintenanceOccursTabSelected.Size = New System.Drawing.Size(51, 22)
    '
    'eaMaintenanceOccursFormUserControl
    '
    Me.Controls.Add(Me.layoutManagerformeaMaintenanceOccurs)
    '
    'SetNullItem
    '
    Me.SetNullItem.Index = 0
    Me.SetNullItem.Text = "Set Null"
    AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
    AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
    Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
    '
    'errorProvider1
    '
    Me.errorProvider1.DataSource = Me.bindingSourceeaMaintenanceOccurs
    '
    'errorProviderValidator1
    '
    Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
    '
    'eaMaintenanceOccursFormUserControl
    '
    Me.Name = "eaMaintenanceOccursFormUserControl"
    Me.Text = "eaMaintenanceOccurs"
    Me.AutoSize = true
    Me.AutoScroll = true
    AddHandler Me.Load, AddressOf Me.eaMaintenanceOccursFormUserControl_Load
    Me.layoutManagerformeaMaintenanceOccurs.ResumeLayout(false)
    Me.layoutManagerformeaMaintenanceOccurs.PerformLayout
    CType(Me.bindingSourceeaMaintenanceOccurs,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.textMaintenanceOccursDescription,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.textMaintenanceOccursNoOfDays,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.textMaintenanceOccursNoOfMonths,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.textMaintenanceOccursDayOfTheWeek,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.textMaintenanceOccursNoOfWeeks,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.textMaintenanceOccursTabSelected,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.dseaMaintenanceOccursDataSet1,System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub

#End Region

End Class
End Namespace
