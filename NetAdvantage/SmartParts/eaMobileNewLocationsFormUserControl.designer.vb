Namespace SmartParts
Partial Class eaMobileNewLocationsFormUserControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem

    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

    Private bindingSourceeaMobileNewLocations As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaMobileNewLocations As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents label1MobileNewLocationCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMobileNewLocationCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1SiteID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textSiteID As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim editorButton1 As Infragistics.Win.UltraWinEditors.EditorButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileNewLocationsFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMobileNewLocations = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMobileNewLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMobileNewLocations = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileNewLocations.SuspendLayout()
        Me.layoutManagerformeaMobileNewLocations.AutoSize = True
        Me.layoutManagerformeaMobileNewLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMobileNewLocations.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileNewLocations.AutoScroll = False
        Me.layoutManagerformeaMobileNewLocations.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileNewLocations.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMobileNewLocations.ColumnCount = 2
        Me.layoutManagerformeaMobileNewLocations.RowCount = 3
        Me.layoutManagerformeaMobileNewLocations.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformeaMobileNewLocations.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformeaMobileNewLocations.RowStyles.Add(New RowStyle)
        Me.layoutManagerformeaMobileNewLocations.RowStyles.Add(New RowStyle)
        Me.layoutManagerformeaMobileNewLocations.RowStyles.Add(New RowStyle)
        Me.label1MobileNewLocationCode = New Infragistics.Win.Misc.UltraLabel
        Me.textMobileNewLocationCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1SiteID = New Infragistics.Win.Misc.UltraLabel
        Me.textSiteID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textMobileNewLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textSiteID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMobileNewLocationsDataSet1 = New ZenlaRix.eaMobileNewLocationsDataSet
        CType(Me.dseaMobileNewLocationsDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaMobileNewLocationsDataSet1
        '
        Me.dseaMobileNewLocationsDataSet1.DataSetName = "dseaMobileNewLocations"
        Me.dseaMobileNewLocationsDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaMobileNewLocations
        '
        Me.bindingSourceeaMobileNewLocations.DataSource = Me.dseaMobileNewLocationsDataSet1
        Me.bindingSourceeaMobileNewLocations.DataMember = "eaMobileNewLocations"
        CType(Me.bindingSourceeaMobileNewLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1MobileNewLocationCode
        '
        Me.label1MobileNewLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.label1MobileNewLocationCode.Name = "label1MobileNewLocationCode"
        Me.label1MobileNewLocationCode.TabIndex = 1
        Me.label1MobileNewLocationCode.Tag = "labelMobileNewLocationCode"
        Me.label1MobileNewLocationCode.Text = "Mobile New Location Code:"
        Me.label1MobileNewLocationCode.StyleSetName = "FieldUltraLabel"
        Me.label1MobileNewLocationCode.AutoSize = True
        Me.label1MobileNewLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MobileNewLocationCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MobileNewLocationCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MobileNewLocationCode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileNewLocations.Controls.Add(Me.label1MobileNewLocationCode, 0, 0)
        Me.layoutManagerformeaMobileNewLocations.SetColumnSpan(Me.label1MobileNewLocationCode, 1)
        Me.layoutManagerformeaMobileNewLocations.SetRowSpan(Me.label1MobileNewLocationCode, 1)
        Me.label1MobileNewLocationCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MobileNewLocationCode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MobileNewLocationCode.Size = New System.Drawing.Size(183, 23)
        '
        'textMobileNewLocationCode
        '
        Me.textMobileNewLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.textMobileNewLocationCode.Name = "textMobileNewLocationCode"
        Me.textMobileNewLocationCode.Tag = "MobileNewLocationCode"
        Me.textMobileNewLocationCode.TabIndex = 0
        Me.textMobileNewLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMobileNewLocationCode.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textMobileNewLocationCode.ReadOnly = False
        Me.textMobileNewLocationCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileNewLocations, "MobileNewLocationCode"))
        Me.textMobileNewLocationCode.MaxLength = 50
        Me.layoutManagerformeaMobileNewLocations.Controls.Add(Me.textMobileNewLocationCode, 1, 0)
        Me.layoutManagerformeaMobileNewLocations.SetColumnSpan(Me.textMobileNewLocationCode, 1)
        Me.layoutManagerformeaMobileNewLocations.SetRowSpan(Me.textMobileNewLocationCode, 1)
        Me.textMobileNewLocationCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMobileNewLocationCode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textMobileNewLocationCode.Size = New System.Drawing.Size(366, 22)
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
        Me.layoutManagerformeaMobileNewLocations.Controls.Add(Me.label1SiteID, 0, 1)
        Me.layoutManagerformeaMobileNewLocations.SetColumnSpan(Me.label1SiteID, 1)
        Me.layoutManagerformeaMobileNewLocations.SetRowSpan(Me.label1SiteID, 1)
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
        AddHandler Me.textSiteID.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textSiteID.ReadOnly = False
        Me.textSiteID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textSiteID.Enter, AddressOf Me.numericEditor_Enter
        Me.textSiteID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileNewLocations, "SiteID"))
        Me.textSiteID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textSiteID.MaxValue = New Decimal(-1, -1, -1, False, CType(0, Byte))
        Me.textSiteID.MinValue = New Decimal(-1, -1, -1, True, CType(0, Byte))
        Me.textSiteID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        editorButton1 = New Infragistics.Win.UltraWinEditors.EditorButton
        editorButton1.Key = "editorButtoneaSiteSiteID"
        editorButton1.Tag = "editorButtoneaSiteSiteID"
        editorButton1.Text = "..."
        Me.textSiteID.ButtonsRight.Add(editorButton1)
        AddHandler Me.textSiteID.EditorButtonClick, AddressOf Me.CallPrompteaSiteSiteID
        Me.layoutManagerformeaMobileNewLocations.Controls.Add(Me.textSiteID, 1, 1)
        Me.layoutManagerformeaMobileNewLocations.SetColumnSpan(Me.textSiteID, 1)
        Me.layoutManagerformeaMobileNewLocations.SetRowSpan(Me.textSiteID, 1)
        Me.textSiteID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textSiteID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textSiteID.Size = New System.Drawing.Size(119, 22)
        '
        'eaMobileNewLocationsFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaMobileNewLocations)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaMobileNewLocations
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaMobileNewLocationsFormUserControl"
        Me.Text = "eaMobileNewLocations"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaMobileNewLocationsFormUserControl_Load
        Me.layoutManagerformeaMobileNewLocations.ResumeLayout(False)
        Me.layoutManagerformeaMobileNewLocations.PerformLayout()
        CType(Me.bindingSourceeaMobileNewLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMobileNewLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textSiteID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMobileNewLocationsDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
