Namespace SmartParts
Partial Class eaDiscrepancyFormUserControl
    Inherits System.Windows.Forms.UserControl


    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem

    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaDiscrepancy As System.Windows.Forms.BindingSource


    Protected layoutManagerformeaDiscrepancy As System.Windows.Forms.TableLayoutPanel
    ' BOF EaLocationLocationID
    Protected WithEvents label1LocationID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textLocationID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ' EOF EaLocationLocationID
    ' BOF EaSiteSiteID
    Protected WithEvents label1SiteID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents labelSiteID As Infragistics.Win.Misc.UltraLabel
    ' EOF EaSiteSiteID
    ' BOF EaDiscrepancyStatusDiscrepancyStatusID
    Protected WithEvents label1DiscrepancyStatusID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDiscrepancyStatusID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ' EOF EaDiscrepancyStatusDiscrepancyStatusID
    Protected WithEvents label1DiscrepancyAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textDiscrepancyAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor

    Private dseaDiscrepancyDataSet1 As ZenlaRix.eaDiscrepancyDataSet


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If

        End If
        MyBase.Dispose(disposing)
    End Sub


    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim smartpartResources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaDiscrepancyFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaDiscrepancy = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaDiscrepancy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaDiscrepancy = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaDiscrepancy.SuspendLayout()
        Me.layoutManagerformeaDiscrepancy.AutoSize = True
        Me.layoutManagerformeaDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaDiscrepancy.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaDiscrepancy.AutoScroll = False
        Me.layoutManagerformeaDiscrepancy.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaDiscrepancy.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaDiscrepancy.ColumnCount = 2
        Me.layoutManagerformeaDiscrepancy.RowCount = 5
        Me.layoutManagerformeaDiscrepancy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaDiscrepancy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1LocationID = New Infragistics.Win.Misc.UltraLabel
        Me.textLocationID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1SiteID = New Infragistics.Win.Misc.UltraLabel
        Me.labelSiteID = New Infragistics.Win.Misc.UltraLabel
        Me.label1DiscrepancyStatusID = New Infragistics.Win.Misc.UltraLabel
        Me.textDiscrepancyStatusID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1DiscrepancyAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textDiscrepancyAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.textLocationID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDiscrepancyStatusID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textDiscrepancyAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaDiscrepancyDataSet1 = New ZenlaRix.eaDiscrepancyDataSet
        CType(Me.dseaDiscrepancyDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaDiscrepancyDataSet1
        '
        Me.dseaDiscrepancyDataSet1.DataSetName = "dseaDiscrepancy"
        Me.dseaDiscrepancyDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaDiscrepancy
        '
        Me.bindingSourceeaDiscrepancy.DataSource = Me.dseaDiscrepancyDataSet1
        Me.bindingSourceeaDiscrepancy.DataMember = "eaDiscrepancy"
        CType(Me.bindingSourceeaDiscrepancy, System.ComponentModel.ISupportInitialize).BeginInit()

        'EaDiscrepancy layout

        'EaLocationLocationID
        'label 
        Me.label1LocationID.Location = New System.Drawing.Point(0, 0)
        Me.label1LocationID.Name = "label1LocationID"
        Me.label1LocationID.TabIndex = 1
        Me.label1LocationID.Tag = "labelLocationID"
        Me.label1LocationID.Text = "Location ID:"
        Me.label1LocationID.StyleSetName = "FieldUltraLabel"
        Me.label1LocationID.AutoSize = True
        Me.label1LocationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1LocationID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1LocationID.Appearance.ForeColor = Color.Black
        Me.label1LocationID.BackColor = Color.Transparent
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1LocationID, 0, 0)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1LocationID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1LocationID, 1)
        Me.label1LocationID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1LocationID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1LocationID.Size = New System.Drawing.Size(91, 23)
        'end of label



        'text
        Me.textLocationID.Location = New System.Drawing.Point(0, 0)
        Me.textLocationID.Name = "textLocationID"
        Me.textLocationID.Tag = "LocationID"
        Me.textLocationID.TabIndex = 0
        Me.textLocationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textLocationID.MouseEnter, AddressOf Me.mouseEnter_Text

        Me.textLocationID.ReadOnly = False

        Me.textLocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textLocationID.Enter, AddressOf Me.numericEditor_Enter
        Me.textLocationID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDiscrepancy, "LocationID"))
        Me.textLocationID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer

        Me.textLocationID.MaxValue = CType(79228162514264337593543950335D, Decimal)

        Me.textLocationID.MinValue = CType(-79228162514264337593543950335D, Decimal)
        Me.textLocationID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Dim editorButtonClick_EaDiscrepancyTextLocationID As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtonClick_EaDiscrepancyTextLocationID.Key = "editorButtoneaLocationLocationID"
        editorButtonClick_EaDiscrepancyTextLocationID.Tag = "editorButtoneaLocationLocationID"
        editorButtonClick_EaDiscrepancyTextLocationID.Text = "..."
        Me.textLocationID.ButtonsRight.Add(editorButtonClick_EaDiscrepancyTextLocationID)
        AddHandler Me.textLocationID.EditorButtonClick, AddressOf Me.CallPrompteaLocationLocationID
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.textLocationID, 1, 0)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.textLocationID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.textLocationID, 1)
        Me.textLocationID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textLocationID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textLocationID.Size = New System.Drawing.Size(119, 22)
        'end of text.


        'EaSiteSiteID
        'label 
        Me.label1SiteID.Location = New System.Drawing.Point(0, 0)
        Me.label1SiteID.Name = "label1SiteID"
        Me.label1SiteID.TabIndex = 1
        Me.label1SiteID.Tag = "labelSiteID"
        Me.label1SiteID.Text = "Site ID:"
        Me.label1SiteID.StyleSetName = "FieldUltraLabel"
        Me.label1SiteID.AutoSize = True
        Me.label1SiteID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1SiteID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1SiteID.Appearance.ForeColor = Color.Black
        Me.label1SiteID.BackColor = Color.Transparent
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1SiteID, 0, 1)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1SiteID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1SiteID, 1)
        Me.label1SiteID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1SiteID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1SiteID.Size = New System.Drawing.Size(62, 23)
        'end of label



        'text
        Me.labelSiteID.Location = New System.Drawing.Point(0, 0)
        Me.labelSiteID.Name = "labelSiteID"
        Me.labelSiteID.Tag = "SiteID"
        Me.labelSiteID.TabIndex = 0
        Me.labelSiteID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labelSiteID.BackColor = Color.Transparent
        Me.labelSiteID.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        Me.labelSiteID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaDiscrepancy, "SiteID"))
        Me.labelSiteID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.labelSiteID, 1, 1)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.labelSiteID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.labelSiteID, 1)
        Me.labelSiteID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.labelSiteID.MinimumSize = New System.Drawing.Size(99, 22)
        Me.labelSiteID.Size = New System.Drawing.Size(99, 22)
        'end of text.


        'EaDiscrepancyStatusDiscrepancyStatusID
        'label 
        Me.label1DiscrepancyStatusID.Location = New System.Drawing.Point(0, 0)
        Me.label1DiscrepancyStatusID.Name = "label1DiscrepancyStatusID"
        Me.label1DiscrepancyStatusID.TabIndex = 1
        Me.label1DiscrepancyStatusID.Tag = "labelDiscrepancyStatusID"
        Me.label1DiscrepancyStatusID.Text = "Discrepancy Status ID:"
        Me.label1DiscrepancyStatusID.StyleSetName = "FieldUltraLabel"
        Me.label1DiscrepancyStatusID.AutoSize = True
        Me.label1DiscrepancyStatusID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DiscrepancyStatusID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DiscrepancyStatusID.Appearance.ForeColor = Color.Black
        Me.label1DiscrepancyStatusID.BackColor = Color.Transparent
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1DiscrepancyStatusID, 0, 2)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1DiscrepancyStatusID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1DiscrepancyStatusID, 1)
        Me.label1DiscrepancyStatusID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DiscrepancyStatusID.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DiscrepancyStatusID.Size = New System.Drawing.Size(157, 23)
        'end of label



        'text
        Me.textDiscrepancyStatusID.Location = New System.Drawing.Point(0, 0)
        Me.textDiscrepancyStatusID.Name = "textDiscrepancyStatusID"
        Me.textDiscrepancyStatusID.Tag = "DiscrepancyStatusID"
        Me.textDiscrepancyStatusID.TabIndex = 0
        Me.textDiscrepancyStatusID.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDiscrepancyStatusID.MouseEnter, AddressOf Me.mouseEnter_Text

        Me.textDiscrepancyStatusID.ReadOnly = False

        Me.textDiscrepancyStatusID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textDiscrepancyStatusID.Enter, AddressOf Me.numericEditor_Enter
        Me.textDiscrepancyStatusID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaDiscrepancy, "DiscrepancyStatusID"))
        Me.textDiscrepancyStatusID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer

        Me.textDiscrepancyStatusID.MaxValue = CType(79228162514264337593543950335D, Decimal)

        Me.textDiscrepancyStatusID.MinValue = CType(-79228162514264337593543950335D, Decimal)
        Me.textDiscrepancyStatusID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Dim editorButtonClick_EaDiscrepancyStatusDiscrepancyStatusID As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        editorButtonClick_EaDiscrepancyStatusDiscrepancyStatusID.Key = "editorButtoneaDiscrepancyStatusDiscrepancyStatusID"
        editorButtonClick_EaDiscrepancyStatusDiscrepancyStatusID.Tag = "editorButtoneaDiscrepancyStatusDiscrepancyStatusID"
        editorButtonClick_EaDiscrepancyStatusDiscrepancyStatusID.Text = "..."
        Me.textDiscrepancyStatusID.ButtonsRight.Add(editorButtonClick_EaDiscrepancyStatusDiscrepancyStatusID)
        AddHandler Me.textDiscrepancyStatusID.EditorButtonClick, AddressOf Me.CallPrompteaDiscrepancyStatusDiscrepancyStatusID
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.textDiscrepancyStatusID, 1, 2)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.textDiscrepancyStatusID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.textDiscrepancyStatusID, 1)
        Me.textDiscrepancyStatusID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDiscrepancyStatusID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textDiscrepancyStatusID.Size = New System.Drawing.Size(119, 22)
        'end of text.


        'EaDiscrepancy
        'label 
        Me.label1DiscrepancyAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1DiscrepancyAssetNo.Name = "label1DiscrepancyAssetNo"
        Me.label1DiscrepancyAssetNo.TabIndex = 1
        Me.label1DiscrepancyAssetNo.Tag = "labelDiscrepancyAssetNo"
        Me.label1DiscrepancyAssetNo.Text = "Discrepancy Asset No:"
        Me.label1DiscrepancyAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1DiscrepancyAssetNo.AutoSize = True
        Me.label1DiscrepancyAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1DiscrepancyAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1DiscrepancyAssetNo.Appearance.ForeColor = Color.Black
        Me.label1DiscrepancyAssetNo.BackColor = Color.Transparent
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1DiscrepancyAssetNo, 0, 3)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1DiscrepancyAssetNo, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1DiscrepancyAssetNo, 1)
        Me.label1DiscrepancyAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1DiscrepancyAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1DiscrepancyAssetNo.Size = New System.Drawing.Size(152, 23)
        'end of label

        'text
        Me.textDiscrepancyAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textDiscrepancyAssetNo.Name = "textDiscrepancyAssetNo"
        Me.textDiscrepancyAssetNo.Tag = "DiscrepancyAssetNo"
        Me.textDiscrepancyAssetNo.TabIndex = 0
        Me.textDiscrepancyAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textDiscrepancyAssetNo.MouseEnter, AddressOf Me.mouseEnter_Text

        Me.textDiscrepancyAssetNo.ReadOnly = False

        Me.textDiscrepancyAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaDiscrepancy, "DiscrepancyAssetNo"))
        Me.textDiscrepancyAssetNo.MaxLength = 50
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.textDiscrepancyAssetNo, 1, 3)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.textDiscrepancyAssetNo, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.textDiscrepancyAssetNo, 1)
        Me.textDiscrepancyAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textDiscrepancyAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textDiscrepancyAssetNo.Size = New System.Drawing.Size(366, 22)
        'end of text.

        'end of layout eaDiscrepancy controls
        'end of eaDiscrepancy layout

        Me.Controls.Add(Me.layoutManagerformeaDiscrepancy)


        'contextMenu 
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        'end of contextMenu
        Me.errorProvider1.DataSource = Me.bindingSourceeaDiscrepancy
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        'EaDiscrepancyFormUserControl
        '
        Me.Name = "eaDiscrepancyFormUserControl"
        Me.Text = "eaDiscrepancy"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaDiscrepancyFormUserControl_Load
        'EaDiscrepancy form layout
        Me.layoutManagerformeaDiscrepancy.ResumeLayout(False)
        Me.layoutManagerformeaDiscrepancy.PerformLayout()
        CType(Me.bindingSourceeaDiscrepancy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textLocationID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDiscrepancyStatusID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textDiscrepancyAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaDiscrepancyDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
