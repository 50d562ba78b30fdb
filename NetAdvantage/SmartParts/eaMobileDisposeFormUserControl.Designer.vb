Namespace SmartParts

Partial Class eaMobileDisposeFormUserControl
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileDisposeFormUserControl))
        Dim Button1 As Infragistics.Win.UltraWinEditors.EditorButton
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMobileDispose = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMobileDispose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMobileDispose = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileDispose.SuspendLayout()
        CType(Me.layoutManagerformeaMobileDispose, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaMobileDispose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMobileDispose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileDispose.AutoScroll = False
        Me.layoutManagerformeaMobileDispose.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileDispose.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMobileDispose.ColumnCount = 2
        Me.layoutManagerformeaMobileDispose.RowCount = 3
        Me.layoutManagerformeaMobileDispose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileDispose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileDispose.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileDispose.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileDispose.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1MobileDisposeAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textMobileDisposeAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1ReasonID = New Infragistics.Win.Misc.UltraLabel
        Me.textReasonID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.textMobileDisposeAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textReasonID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMobileDisposeDataSet1 = New ZenlaRix.eaMobileDisposeDataSet
        CType(Me.dseaMobileDisposeDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaMobileDispose
        '
        Me.dseaMobileDisposeDataSet1.DataSetName = "dseaMobileDispose"
        Me.dseaMobileDisposeDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaMobileDispose
        '
        Me.bindingSourceeaMobileDispose.DataSource = Me.dseaMobileDisposeDataSet1
        Me.bindingSourceeaMobileDispose.DataMember = "eaMobileDispose"
        CType(Me.bindingSourceeaMobileDispose, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1MobileDisposeAssetNo
        '
        Me.label1MobileDisposeAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1MobileDisposeAssetNo.Name = "label1MobileDisposeAssetNo"
        Me.label1MobileDisposeAssetNo.TabIndex = 1
        Me.label1MobileDisposeAssetNo.Tag = "labelMobileDisposeAssetNo"
        Me.label1MobileDisposeAssetNo.Text = "Mobile Dispose Asset No:"
        Me.label1MobileDisposeAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1MobileDisposeAssetNo.AutoSize = True
        Me.label1MobileDisposeAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1MobileDisposeAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1MobileDisposeAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1MobileDisposeAssetNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileDispose.Controls.Add(Me.label1MobileDisposeAssetNo, 0, 0)
        Me.layoutManagerformeaMobileDispose.SetColumnSpan(Me.label1MobileDisposeAssetNo, 1)
        Me.layoutManagerformeaMobileDispose.SetRowSpan(Me.label1MobileDisposeAssetNo, 1)
        Me.label1MobileDisposeAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1MobileDisposeAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1MobileDisposeAssetNo.Size = New System.Drawing.Size(171, 23)
        '
        'textMobileDisposeAssetNo
        '
        Me.textMobileDisposeAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textMobileDisposeAssetNo.Name = "textMobileDisposeAssetNo"
        Me.textMobileDisposeAssetNo.Tag = "MobileDisposeAssetNo"
        Me.textMobileDisposeAssetNo.TabIndex = 0
        Me.textMobileDisposeAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.textMobileDisposeAssetNo.MouseEnter, AddressOf Me.mouseEnter_Text
        Me.textMobileDisposeAssetNo.ReadOnly = False
        Me.textMobileDisposeAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileDispose, "MobileDisposeAssetNo"))
        Me.textMobileDisposeAssetNo.MaxLength = 50
        Me.layoutManagerformeaMobileDispose.Controls.Add(Me.textMobileDisposeAssetNo, 1, 0)
        Me.layoutManagerformeaMobileDispose.SetColumnSpan(Me.textMobileDisposeAssetNo, 1)
        Me.layoutManagerformeaMobileDispose.SetRowSpan(Me.textMobileDisposeAssetNo, 1)
        Me.textMobileDisposeAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textMobileDisposeAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.textMobileDisposeAssetNo.Size = New System.Drawing.Size(366, 22)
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
        Me.layoutManagerformeaMobileDispose.Controls.Add(Me.label1ReasonID, 0, 1)
        Me.layoutManagerformeaMobileDispose.SetColumnSpan(Me.label1ReasonID, 1)
        Me.layoutManagerformeaMobileDispose.SetRowSpan(Me.label1ReasonID, 1)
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
        Me.textReasonID.ReadOnly = False
        Me.textReasonID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textReasonID.Enter, AddressOf Me.numericEditor_Enter
        Me.textReasonID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileDispose, "ReasonID"))
        Me.textReasonID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.textReasonID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.textReasonID.MinValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.textReasonID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        Button1 = New Infragistics.Win.UltraWinEditors.EditorButton
        Button1.Key = "editorButtoneaReasonReasonID"
        Button1.Tag = "editorButtoneaReasonReasonID"
        Button1.Text = "..."
        Me.textReasonID.ButtonsRight.Add(Button1)
        AddHandler Me.textReasonID.EditorButtonClick, AddressOf Me.CallPrompteaReasonReasonID
        Me.layoutManagerformeaMobileDispose.Controls.Add(Me.textReasonID, 1, 1)
        Me.layoutManagerformeaMobileDispose.SetColumnSpan(Me.textReasonID, 1)
        Me.layoutManagerformeaMobileDispose.SetRowSpan(Me.textReasonID, 1)
        Me.textReasonID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textReasonID.MinimumSize = New System.Drawing.Size(119, 22)
        Me.textReasonID.Size = New System.Drawing.Size(119, 22)
        '
        'eaMobileDisposeFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaMobileDispose)
        Me.SetNullItem.Index = 0
        Me.SetNullItem.Text = "Set Null"
        AddHandler Me.SetNullItem.Click, AddressOf Me.SetNullItem_Click
        AddHandler Me.contextMenu1.Popup, AddressOf Me.contextMenu1_Popup
        Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
        Me.errorProvider1.DataSource = Me.bindingSourceeaMobileDispose
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        Me.Name = "eaMobileDisposeFormUserControl"
        Me.Text = "eaMobileDispose"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, AddressOf Me.eaMobileDisposeFormUserControl_Load
        Me.layoutManagerformeaMobileDispose.ResumeLayout(False)
        Me.layoutManagerformeaMobileDispose.PerformLayout()
        CType(Me.bindingSourceeaMobileDispose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textMobileDisposeAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textReasonID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMobileDisposeDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
    Private bindingSourceeaMobileDispose As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaMobileDispose As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1MobileDisposeAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textMobileDisposeAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1ReasonID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textReasonID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
