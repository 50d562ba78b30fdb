Namespace SmartParts
Partial Class eaMobileMoveFormUserControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
    Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private bindingSourceeaMobileMove As System.Windows.Forms.BindingSource
    Protected layoutManagerformeaMobileMove As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1eaMobileMoveAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents texteaMobileMoveAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1eaMobileMoveLocationCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents texteaMobileMoveLocationCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1eaMobileMoveSiteCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents texteaMobileMoveSiteCode As Infragistics.Win.UltraWinEditors.UltraTextEditor

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileMoveFormUserControl))
        Me.contextMenu1 = New System.Windows.Forms.ContextMenu
        Me.SetNullItem = New System.Windows.Forms.MenuItem
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
        Me.bindingSourceeaMobileMove = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSourceeaMobileMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutManagerformeaMobileMove = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaMobileMove.SuspendLayout()
        Me.layoutManagerformeaMobileMove.AutoSize = True
        Me.layoutManagerformeaMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaMobileMove.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaMobileMove.AutoScroll = False
        Me.layoutManagerformeaMobileMove.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaMobileMove.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaMobileMove.ColumnCount = 2
        Me.layoutManagerformeaMobileMove.RowCount = 4
        Me.layoutManagerformeaMobileMove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileMove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaMobileMove.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMove.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMove.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaMobileMove.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1eaMobileMoveAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.texteaMobileMoveAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1eaMobileMoveLocationCode = New Infragistics.Win.Misc.UltraLabel
        Me.texteaMobileMoveLocationCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1eaMobileMoveSiteCode = New Infragistics.Win.Misc.UltraLabel
        Me.texteaMobileMoveSiteCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.texteaMobileMoveAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.texteaMobileMoveLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.texteaMobileMoveSiteCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dseaMobileMoveDataSet1 = New ZenlaRix.eaMobileMoveDataSet
        CType(Me.dseaMobileMoveDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dseaMobileMoveDataSet1
        '
        Me.dseaMobileMoveDataSet1.DataSetName = "dseaMobileMove"
        Me.dseaMobileMoveDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'bindingSourceeaMobileMove
        '
        Me.bindingSourceeaMobileMove.DataSource = Me.dseaMobileMoveDataSet1
        Me.bindingSourceeaMobileMove.DataMember = "eaMobileMove"
        CType(Me.bindingSourceeaMobileMove, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1eaMobileMoveAssetNo
        '
        Me.label1eaMobileMoveAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.label1eaMobileMoveAssetNo.Name = "label1eaMobileMoveAssetNo"
        Me.label1eaMobileMoveAssetNo.TabIndex = 1
        Me.label1eaMobileMoveAssetNo.Tag = "labeleaMobileMoveAssetNo"
        Me.label1eaMobileMoveAssetNo.Text = "ea Mobile Move Asset No:"
        Me.label1eaMobileMoveAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1eaMobileMoveAssetNo.AutoSize = True
        Me.label1eaMobileMoveAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1eaMobileMoveAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1eaMobileMoveAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1eaMobileMoveAssetNo.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.label1eaMobileMoveAssetNo, 0, 0)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.label1eaMobileMoveAssetNo, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.label1eaMobileMoveAssetNo, 1)
        Me.label1eaMobileMoveAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1eaMobileMoveAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1eaMobileMoveAssetNo.Size = New System.Drawing.Size(173, 23)
        '
        'texteaMobileMoveAssetNo
        '
        Me.texteaMobileMoveAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.texteaMobileMoveAssetNo.Name = "texteaMobileMoveAssetNo"
        Me.texteaMobileMoveAssetNo.Tag = "eaMobileMoveAssetNo"
        Me.texteaMobileMoveAssetNo.TabIndex = 0
        Me.texteaMobileMoveAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.texteaMobileMoveAssetNo.MouseEnter, New System.EventHandler(AddressOf mouseEnter_Text)
        Me.texteaMobileMoveAssetNo.ReadOnly = False
        Me.texteaMobileMoveAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileMove, "eaMobileMoveAssetNo"))
        Me.texteaMobileMoveAssetNo.MaxLength = 50
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.texteaMobileMoveAssetNo, 1, 0)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.texteaMobileMoveAssetNo, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.texteaMobileMoveAssetNo, 1)
        Me.texteaMobileMoveAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.texteaMobileMoveAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        Me.texteaMobileMoveAssetNo.Size = New System.Drawing.Size(366, 22)
        '
        'label1eaMobileMoveLocationCode
        '
        Me.label1eaMobileMoveLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.label1eaMobileMoveLocationCode.Name = "label1eaMobileMoveLocationCode"
        Me.label1eaMobileMoveLocationCode.TabIndex = 1
        Me.label1eaMobileMoveLocationCode.Tag = "labeleaMobileMoveLocationCode"
        Me.label1eaMobileMoveLocationCode.Text = "ea Mobile Move Location Code:"
        Me.label1eaMobileMoveLocationCode.StyleSetName = "FieldUltraLabel"
        Me.label1eaMobileMoveLocationCode.AutoSize = True
        Me.label1eaMobileMoveLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1eaMobileMoveLocationCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1eaMobileMoveLocationCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1eaMobileMoveLocationCode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.label1eaMobileMoveLocationCode, 0, 1)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.label1eaMobileMoveLocationCode, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.label1eaMobileMoveLocationCode, 1)
        Me.label1eaMobileMoveLocationCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1eaMobileMoveLocationCode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1eaMobileMoveLocationCode.Size = New System.Drawing.Size(207, 23)
        '
        'texteaMobileMoveLocationCode
        '
        Me.texteaMobileMoveLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.texteaMobileMoveLocationCode.Name = "texteaMobileMoveLocationCode"
        Me.texteaMobileMoveLocationCode.Tag = "eaMobileMoveLocationCode"
        Me.texteaMobileMoveLocationCode.TabIndex = 0
        Me.texteaMobileMoveLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.texteaMobileMoveLocationCode.MouseEnter, New System.EventHandler(AddressOf mouseEnter_Text)
        Me.texteaMobileMoveLocationCode.ReadOnly = False
        Me.texteaMobileMoveLocationCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileMove, "eaMobileMoveLocationCode"))
        Me.texteaMobileMoveLocationCode.MaxLength = 50
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.texteaMobileMoveLocationCode, 1, 1)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.texteaMobileMoveLocationCode, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.texteaMobileMoveLocationCode, 1)
        Me.texteaMobileMoveLocationCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.texteaMobileMoveLocationCode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.texteaMobileMoveLocationCode.Size = New System.Drawing.Size(366, 22)
        '
        'label1eaMobileMoveSiteCode
        '
        Me.label1eaMobileMoveSiteCode.Location = New System.Drawing.Point(0, 0)
        Me.label1eaMobileMoveSiteCode.Name = "label1eaMobileMoveSiteCode"
        Me.label1eaMobileMoveSiteCode.TabIndex = 1
        Me.label1eaMobileMoveSiteCode.Tag = "labeleaMobileMoveSiteCode"
        Me.label1eaMobileMoveSiteCode.Text = "ea Mobile Move Site Code:"
        Me.label1eaMobileMoveSiteCode.StyleSetName = "FieldUltraLabel"
        Me.label1eaMobileMoveSiteCode.AutoSize = True
        Me.label1eaMobileMoveSiteCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.label1eaMobileMoveSiteCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1eaMobileMoveSiteCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.label1eaMobileMoveSiteCode.BackColor = System.Drawing.Color.Transparent
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.label1eaMobileMoveSiteCode, 0, 2)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.label1eaMobileMoveSiteCode, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.label1eaMobileMoveSiteCode, 1)
        Me.label1eaMobileMoveSiteCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1eaMobileMoveSiteCode.MinimumSize = New System.Drawing.Size(0, 0)
        Me.label1eaMobileMoveSiteCode.Size = New System.Drawing.Size(178, 23)
        '
        'texteaMobileMoveSiteCode
        '
        Me.texteaMobileMoveSiteCode.Location = New System.Drawing.Point(0, 0)
        Me.texteaMobileMoveSiteCode.Name = "texteaMobileMoveSiteCode"
        Me.texteaMobileMoveSiteCode.Tag = "eaMobileMoveSiteCode"
        Me.texteaMobileMoveSiteCode.TabIndex = 0
        Me.texteaMobileMoveSiteCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        AddHandler Me.texteaMobileMoveSiteCode.MouseEnter, New System.EventHandler(AddressOf mouseEnter_Text)
        Me.texteaMobileMoveSiteCode.ReadOnly = False
        Me.texteaMobileMoveSiteCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileMove, "eaMobileMoveSiteCode"))
        Me.texteaMobileMoveSiteCode.MaxLength = 50
        Me.layoutManagerformeaMobileMove.Controls.Add(Me.texteaMobileMoveSiteCode, 1, 2)
        Me.layoutManagerformeaMobileMove.SetColumnSpan(Me.texteaMobileMoveSiteCode, 1)
        Me.layoutManagerformeaMobileMove.SetRowSpan(Me.texteaMobileMoveSiteCode, 1)
        Me.texteaMobileMoveSiteCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.texteaMobileMoveSiteCode.MinimumSize = New System.Drawing.Size(366, 22)
        Me.texteaMobileMoveSiteCode.Size = New System.Drawing.Size(366, 22)
        '
        'eaMobileMoveFormUserControl
        '
        Me.Controls.Add(Me.layoutManagerformeaMobileMove)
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
        Me.errorProvider1.DataSource = Me.bindingSourceeaMobileMove
        '
        'errorProviderValidator1
        '
        Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
        '
        'eaMobileMoveFormUserControl
        '
        Me.Name = "eaMobileMoveFormUserControl"
        Me.Text = "eaMobileMove"
        Me.AutoSize = True
        Me.AutoScroll = True
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaMobileMoveFormUserControl_Load)
        Me.layoutManagerformeaMobileMove.ResumeLayout(False)
        Me.layoutManagerformeaMobileMove.PerformLayout()
        CType(Me.bindingSourceeaMobileMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.texteaMobileMoveAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.texteaMobileMoveLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.texteaMobileMoveSiteCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dseaMobileMoveDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
