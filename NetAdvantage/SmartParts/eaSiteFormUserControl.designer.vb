Option Strict Off
Option Explicit On

Namespace SmartParts
Partial Class eaSiteFormUserControl
    Inherits System.Windows.Forms.UserControl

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaSiteFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaSite = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaSite = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaSite.SuspendLayout()
        Me.layoutManagerformeaSite.AutoSize = True
        Me.layoutManagerformeaSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaSite.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaSite.AutoScroll = False
        Me.layoutManagerformeaSite.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaSite.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaSite.ColumnCount = 2
        Me.layoutManagerformeaSite.RowCount = 5
        Me.layoutManagerformeaSite.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaSite.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1SiteName = New Infragistics.Win.Misc.UltraLabel
        Me.textSiteName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1SiteDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textSiteDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1SiteNotes = New Infragistics.Win.Misc.UltraLabel
        Me.textSiteNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1SiteIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkSiteIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.textSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textSiteDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textSiteNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaSiteDataSet1 = New ZenlaRix.eaSiteDataSet
        CType(Me.dseaSiteDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaSiteDataSet1
        '
        Me.dseaSiteDataSet1.DataSetName = "dseaSite"
        Me.dseaSiteDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaSite
        '
        Me.bindingSourceeaSite.DataSource = Me.dseaSiteDataSet1
        Me.bindingSourceeaSite.DataMember = "eaSite"
        CType(Me.bindingSourceeaSite, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1SiteName
        '
        Me.label1SiteName.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteName.Name = "label1SiteName"
        Me.label1SiteName.TabIndex = 1
        Me.label1SiteName.Tag = "labelSiteName"
        Me.label1SiteName.Text = "Name:"
        Me.label1SiteName.StyleSetName = "FieldUltraLabel"
        Me.label1SiteName.AutoSize = True
        Me.label1SiteName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1SiteName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1SiteName.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaSite.Controls.Add(Me.label1SiteName, 0, 0)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.label1SiteName, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.label1SiteName, 1)
        Me.label1SiteName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteName.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteName.Size = New System.Drawing.Size(55, 23)
        '
        'textSiteName
        '
        Me.textSiteName.Location = New System.Drawing.Point(0, 0)
        Me.textSiteName.Name = "textSiteName"
        Me.textSiteName.Tag = "SiteName"
        Me.textSiteName.TabIndex = 0
        Me.textSiteName.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textSiteName.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textSiteName.ReadOnly = False
        Me.textSiteName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaSite, "SiteName"))
        Me.textSiteName.MaxLength = 50
        Me.layoutManagerformeaSite.Controls.Add(Me.textSiteName, 1, 0)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.textSiteName, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.textSiteName, 1)
        Me.textSiteName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textSiteName.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textSiteName.Size = New System.Drawing.Size(366, 22)
        '
        'label1SiteDescription
        '
        Me.label1SiteDescription.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteDescription.Name = "label1SiteDescription"
        Me.label1SiteDescription.TabIndex = 1
        Me.label1SiteDescription.Tag = "labelSiteDescription"
        Me.label1SiteDescription.Text = "Site Description:"
        Me.label1SiteDescription.StyleSetName = "FieldUltraLabel"
        Me.label1SiteDescription.AutoSize = True
        Me.label1SiteDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1SiteDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1SiteDescription.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaSite.Controls.Add(Me.label1SiteDescription, 0, 1)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.label1SiteDescription, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.label1SiteDescription, 1)
        Me.label1SiteDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteDescription.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteDescription.Size = New System.Drawing.Size(118, 23)
        '
        'textSiteDescription
        '
        Me.textSiteDescription.Location = New System.Drawing.Point(0, 0)
        Me.textSiteDescription.Name = "textSiteDescription"
        Me.textSiteDescription.Tag = "SiteDescription"
        Me.textSiteDescription.TabIndex = 0
        Me.textSiteDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textSiteDescription.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textSiteDescription.ReadOnly = False
        Me.textSiteDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaSite, "SiteDescription"))
        Me.textSiteDescription.MaxLength = 50
        Me.layoutManagerformeaSite.Controls.Add(Me.textSiteDescription, 1, 1)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.textSiteDescription, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.textSiteDescription, 1)
        Me.textSiteDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textSiteDescription.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textSiteDescription.Size = New System.Drawing.Size(366, 22)
        '
        'label1SiteNotes
        '
        Me.label1SiteNotes.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteNotes.Name = "label1SiteNotes"
        Me.label1SiteNotes.TabIndex = 1
        Me.label1SiteNotes.Tag = "labelSiteNotes"
        Me.label1SiteNotes.Text = "Site Notes:"
        Me.label1SiteNotes.StyleSetName = "FieldUltraLabel"
        Me.label1SiteNotes.AutoSize = True
        Me.label1SiteNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1SiteNotes.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1SiteNotes.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaSite.Controls.Add(Me.label1SiteNotes, 0, 2)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.label1SiteNotes, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.label1SiteNotes, 1)
        Me.label1SiteNotes.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteNotes.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteNotes.Size = New System.Drawing.Size(83, 23)
        '
        'textSiteNotes
        '
        Me.textSiteNotes.Location = New System.Drawing.Point(0, 0)
        Me.textSiteNotes.Name = "textSiteNotes"
        Me.textSiteNotes.Tag = "SiteNotes"
        Me.textSiteNotes.TabIndex = 0
        Me.textSiteNotes.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textSiteNotes.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textSiteNotes.ReadOnly = False
        Me.textSiteNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaSite, "SiteNotes"))
        Me.textSiteNotes.Multiline = True
        Me.textSiteNotes.MaxLength = 250
        Me.layoutManagerformeaSite.Controls.Add(Me.textSiteNotes, 1, 2)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.textSiteNotes, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.textSiteNotes, 1)
        Me.textSiteNotes.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textSiteNotes.MinimumSize = New System.Drawing.Size(576, 66)
        Me.textSiteNotes.Size = New System.Drawing.Size(576, 66)
        Me.textSiteNotes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'label1SiteIsActive
        '
        Me.label1SiteIsActive.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteIsActive.Name = "label1SiteIsActive"
        Me.label1SiteIsActive.TabIndex = 1
        Me.label1SiteIsActive.Tag = "labelSiteIsActive"
        Me.label1SiteIsActive.Text = "is Active:"
        Me.label1SiteIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1SiteIsActive.AutoSize = True
        Me.label1SiteIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1SiteIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteIsActive.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1SiteIsActive.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaSite.Controls.Add(Me.label1SiteIsActive, 0, 3)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.label1SiteIsActive, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.label1SiteIsActive, 1)
        Me.label1SiteIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteIsActive.Size = New System.Drawing.Size(71, 23)
        '
        'checkSiteIsActive
        '
        Me.checkSiteIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkSiteIsActive.Name = "checkSiteIsActive"
        Me.checkSiteIsActive.Tag = "SiteIsActive"
        Me.checkSiteIsActive.TabIndex = 0
        Me.checkSiteIsActive.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.checkSiteIsActive.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.checkSiteIsActive.Enabled = True
        Me.layoutManagerformeaSite.Controls.Add(Me.checkSiteIsActive, 1, 3)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.checkSiteIsActive, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.checkSiteIsActive, 1)
        Me.checkSiteIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkSiteIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        Me.checkSiteIsActive.Size = New System.Drawing.Size(13, 13)
        '
        'eaSiteFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaSite)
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
        Me.errorProvider1.DataSource = Me.bindingSourceeaSite
        errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaSiteFormUserControl"
        Me.Text = "eaSite"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaSiteFormUserControl_Load
        Me.layoutManagerformeaSite.ResumeLayout(False)
        Me.layoutManagerformeaSite.PerformLayout()
        CType(Me.bindingSourceeaSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textSiteDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textSiteNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaSiteDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaSite As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaSite As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1SiteName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textSiteName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1SiteDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textSiteDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1SiteNotes As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textSiteNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1SiteIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkSiteIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
End Namespace
