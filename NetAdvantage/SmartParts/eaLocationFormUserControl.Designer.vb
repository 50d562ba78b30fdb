Namespace SmartParts
Partial Class eaLocationFormUserControl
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
     Private WithEvents contextMenu1 As ContextMenu
     Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As ToolTip
     Private WithEvents errorProvider1 As ErrorProvider
     Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
     'Required by the Windows Form Designer
     Private components As System.ComponentModel.IContainer
    Private bindingSourceeaLocation As BindingSource
    Protected layoutManagerformeaLocation As TableLayoutPanel
    Protected WithEvents label1SiteID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textSiteID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1LocationName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textLocationName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1LocationDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textLocationDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1LocationNotes As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textLocationNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1LocationIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkLocationIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim editorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaLocationFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SetNullItem = New System.Windows.Forms.MenuItem()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaLocation = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaLocation = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformeaLocation.SuspendLayout()
        Me.layoutManagerformeaLocation.AutoSize = True
        Me.layoutManagerformeaLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaLocation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaLocation.AutoScroll = False
        Me.layoutManagerformeaLocation.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaLocation.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaLocation.ColumnCount = 2
        Me.layoutManagerformeaLocation.RowCount = 6
        Me.layoutManagerformeaLocation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaLocation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaLocation.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1SiteID = New Infragistics.Win.Misc.UltraLabel()
        Me.textSiteID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.label1LocationName = New Infragistics.Win.Misc.UltraLabel()
        Me.textLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1LocationDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.textLocationDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1LocationNotes = New Infragistics.Win.Misc.UltraLabel()
        Me.textLocationNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1LocationIsActive = New Infragistics.Win.Misc.UltraLabel()
        Me.checkLocationIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.textSiteID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textLocationDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textLocationNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaLocationDataSet1 = New ZenlaRix.eaLocationDataSet()
        CType(Me.dseaLocationDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dseaLocationDataSet1.DataSetName = "dseaLocation"
        Me.dseaLocationDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.bindingSourceeaLocation.DataSource = Me.dseaLocationDataSet1
        Me.bindingSourceeaLocation.DataMember = "eaLocation"
        CType(Me.bindingSourceeaLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1SiteID
        '
        Me.label1SiteID.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteID.Name = "label1SiteID"
        Me.label1SiteID.TabIndex = 1
        Me.label1SiteID.Tag = "labelSiteID"
        Me.label1SiteID.Text = "Site ID:"
        Me.label1SiteID.StyleSetName = "FieldUltraLabel"
        Me.label1SiteID.AutoSize = True
        Me.label1SiteID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1SiteID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1SiteID.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1SiteID, 0, 0)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1SiteID, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1SiteID, 1)
        Me.label1SiteID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteID.Size = New System.Drawing.Size(62, 23)
        '
        'textSiteID
        '
        Me.textSiteID.Location = New System.Drawing.Point(0, 0)
        Me.textSiteID.Name = "textSiteID"
        Me.textSiteID.Tag = "SiteID"
        Me.textSiteID.TabIndex = 0
        Me.textSiteID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textSiteID.MouseEnter, AddressOf mouseEnter_Text
        Me.textSiteID.ReadOnly = False
        Me.textSiteID.PromptChar = " "c
        AddHandler Me.textSiteID.Enter, AddressOf numericEditor_Enter
        Me.textSiteID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaLocation, "SiteID"))
        Me.textSiteID.NumericType = CType(1, Infragistics.Win.UltraWinEditors.NumericType)
        Me.textSiteID.MaxValue = Decimal.MaxValue
        Me.textSiteID.MinValue = Decimal.MinValue
        Me.textSiteID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton()
        editorButton1.Key = "editorButtoneaSiteSiteID"
        editorButton1.Tag = "editorButtoneaSiteSiteID"
        editorButton1.Text = "..."
        Me.textSiteID.ButtonsRight.Add(editorButton1)
        AddHandler Me.textSiteID.EditorButtonClick, AddressOf CallPrompteaSiteSiteID
        Me.layoutManagerformeaLocation.Controls.Add(Me.textSiteID, 1, 0)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textSiteID, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textSiteID, 1)
        Me.textSiteID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textSiteID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textSiteID.Size = New System.Drawing.Size(119, 22)
        '
        'label1LocationName
        '
        Me.label1LocationName.Location = New System.Drawing.Point(0, 0)
        Me.label1LocationName.Name = "label1LocationName"
        Me.label1LocationName.TabIndex = 1
        Me.label1LocationName.Tag = "labelLocationName"
        Me.label1LocationName.Text = "Location Name:"
        Me.label1LocationName.StyleSetName = "FieldUltraLabel"
        Me.label1LocationName.AutoSize = True
        Me.label1LocationName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1LocationName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1LocationName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1LocationName.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1LocationName, 0, 1)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1LocationName, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1LocationName, 1)
        Me.label1LocationName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1LocationName.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1LocationName.Size = New System.Drawing.Size(112, 23)
        '
        'textLocationName
        '
        Me.textLocationName.Location = New System.Drawing.Point(0, 0)
        Me.textLocationName.Name = "textLocationName"
        Me.textLocationName.Tag = "LocationName"
        Me.textLocationName.TabIndex = 0
        Me.textLocationName.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textLocationName.MouseEnter, AddressOf mouseEnter_Text
        Me.textLocationName.ReadOnly = False
        Me.textLocationName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaLocation, "LocationName"))
        Me.textLocationName.MaxLength = 50
        Me.layoutManagerformeaLocation.Controls.Add(Me.textLocationName, 1, 1)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textLocationName, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textLocationName, 1)
        Me.textLocationName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textLocationName.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textLocationName.Size = New System.Drawing.Size(366, 22)
        '
        'label1LocationDescription
        '
        Me.label1LocationDescription.Location = New System.Drawing.Point(0, 0)
        Me.label1LocationDescription.Name = "label1LocationDescription"
        Me.label1LocationDescription.TabIndex = 1
        Me.label1LocationDescription.Tag = "labelLocationDescription"
        Me.label1LocationDescription.Text = "Location Description:"
        Me.label1LocationDescription.StyleSetName = "FieldUltraLabel"
        Me.label1LocationDescription.AutoSize = True
        Me.label1LocationDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1LocationDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1LocationDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1LocationDescription.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1LocationDescription, 0, 2)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1LocationDescription, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1LocationDescription, 1)
        Me.label1LocationDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1LocationDescription.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1LocationDescription.Size = New System.Drawing.Size(146, 23)
        '
        'textLocationDescription
        '
        Me.textLocationDescription.Location = New System.Drawing.Point(0, 0)
        Me.textLocationDescription.Name = "textLocationDescription"
        Me.textLocationDescription.Tag = "LocationDescription"
        Me.textLocationDescription.TabIndex = 0
        Me.textLocationDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textLocationDescription.MouseEnter, AddressOf mouseEnter_Text
        Me.textLocationDescription.ReadOnly = False
        Me.textLocationDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaLocation, "LocationDescription"))
        Me.textLocationDescription.MaxLength = 50
        Me.layoutManagerformeaLocation.Controls.Add(Me.textLocationDescription, 1, 2)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textLocationDescription, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textLocationDescription, 1)
        Me.textLocationDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textLocationDescription.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textLocationDescription.Size = New System.Drawing.Size(366, 22)
        '
        'label1LocationNotes
        '
        Me.label1LocationNotes.Location = New System.Drawing.Point(0, 0)
        Me.label1LocationNotes.Name = "label1LocationNotes"
        Me.label1LocationNotes.TabIndex = 1
        Me.label1LocationNotes.Tag = "labelLocationNotes"
        Me.label1LocationNotes.Text = "Location Notes:"
        Me.label1LocationNotes.StyleSetName = "FieldUltraLabel"
        Me.label1LocationNotes.AutoSize = True
        Me.label1LocationNotes.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1LocationNotes.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1LocationNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1LocationNotes.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1LocationNotes, 0, 3)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1LocationNotes, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1LocationNotes, 1)
        Me.label1LocationNotes.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1LocationNotes.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1LocationNotes.Size = New System.Drawing.Size(112, 23)
        '
        'textLocationNotes
        '
        Me.textLocationNotes.Location = New System.Drawing.Point(0, 0)
        Me.textLocationNotes.Name = "textLocationNotes"
        Me.textLocationNotes.Tag = "LocationNotes"
        Me.textLocationNotes.TabIndex = 0
        Me.textLocationNotes.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textLocationNotes.MouseEnter, AddressOf mouseEnter_Text
        Me.textLocationNotes.ReadOnly = False
        Me.textLocationNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaLocation, "LocationNotes"))
        Me.textLocationNotes.Multiline = True
        Me.textLocationNotes.MaxLength = 250
        Me.layoutManagerformeaLocation.Controls.Add(Me.textLocationNotes, 1, 3)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.textLocationNotes, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.textLocationNotes, 1)
        Me.textLocationNotes.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textLocationNotes.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textLocationNotes.Size = New System.Drawing.Size(576, 66)
        Me.textLocationNotes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'label1LocationIsActive
        '
        Me.label1LocationIsActive.Location = New System.Drawing.Point(0, 0)
        Me.label1LocationIsActive.Name = "label1LocationIsActive"
        Me.label1LocationIsActive.TabIndex = 1
        Me.label1LocationIsActive.Tag = "labelLocationIsActive"
        Me.label1LocationIsActive.Text = "Location Is Active:"
        Me.label1LocationIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1LocationIsActive.AutoSize = True
        Me.label1LocationIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1LocationIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1LocationIsActive.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1LocationIsActive.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaLocation.Controls.Add(Me.label1LocationIsActive, 0, 4)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.label1LocationIsActive, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.label1LocationIsActive, 1)
        Me.label1LocationIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1LocationIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1LocationIsActive.Size = New System.Drawing.Size(130, 23)
        '
        'checkLocationIsActive
        '
        Me.checkLocationIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkLocationIsActive.Name = "checkLocationIsActive"
        Me.checkLocationIsActive.Tag = "LocationIsActive"
        Me.checkLocationIsActive.TabIndex = 0
        Me.checkLocationIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkLocationIsActive.MouseEnter, AddressOf mouseEnter_Text
        Me.checkLocationIsActive.Enabled = True
        Me.layoutManagerformeaLocation.Controls.Add(Me.checkLocationIsActive, 1, 4)
        Me.layoutManagerformeaLocation.SetColumnSpan(Me.checkLocationIsActive, 1)
        Me.layoutManagerformeaLocation.SetRowSpan(Me.checkLocationIsActive, 1)
        Me.checkLocationIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkLocationIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkLocationIsActive.Size = New System.Drawing.Size(13, 13)
        Me.Controls.Add(Me.layoutManagerformeaLocation)
        '
        'SetNullItem
        '
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf SetNullItem_Click
        '
        'contextMenu1
        '
        AddHandler Me.contextMenu1.Popup, AddressOf contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        '
        'errorProvider1
        '
        Me.errorProvider1.DataSource = Me.bindingSourceeaLocation
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        '
        'eaLocationFormUserControl
        '
        Me.Name = "eaLocationFormUserControl"
        Me.Text = "eaLocation"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf eaLocationFormUserControl_Load
        Me.layoutManagerformeaLocation.ResumeLayout(False)
        Me.layoutManagerformeaLocation.PerformLayout()
        CType(Me.bindingSourceeaLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textSiteID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textLocationName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textLocationDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textLocationNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaLocationDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
