Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports Deklarit.Win
Namespace SmartParts

	Partial Class eaMobileAuditFormUserControl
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
		Private WithEvents SetNullItem As MenuItem
		Private WithEvents toolTip1 As ToolTip
		Private WithEvents errorProvider1 As Windows.Forms.ErrorProvider
		Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator

		' Required by the Windows Form Designer
		Private components As IContainer = Nothing
		Private bindingSourceeaMobileAudit As BindingSource

		Protected layoutManagerformeaMobileAudit As TableLayoutPanel
		Protected WithEvents label1MobileAuditAssetNo As Infragistics.Win.Misc.UltraLabel

		Protected WithEvents textMobileAuditAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
		Protected WithEvents label1MobileAuditTypeID As Infragistics.Win.Misc.UltraLabel

		Protected WithEvents textMobileAuditTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
		Protected WithEvents label1MobileAuditSiteCode As Infragistics.Win.Misc.UltraLabel

		Protected WithEvents textMobileAuditSiteCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
		Protected WithEvents label1MobileAuditLocationCode As Infragistics.Win.Misc.UltraLabel

		Protected WithEvents textMobileAuditLocationCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.  	
		'Do not modify it using the code editor.
		<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponent()
			Me.components = New System.ComponentModel.Container
			Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileAuditFormUserControl))
			Me.contextMenu1 = New System.Windows.Forms.ContextMenu
			Me.SetNullItem = New System.Windows.Forms.MenuItem
			Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
			Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
			Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
			Me.bindingSourceeaMobileAudit = New System.Windows.Forms.BindingSource(Me.components)
			CType(Me.bindingSourceeaMobileAudit, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.layoutManagerformeaMobileAudit = New System.Windows.Forms.TableLayoutPanel
			Me.layoutManagerformeaMobileAudit.SuspendLayout()
			'
			'layoutManagerformeaMobileAudit
			'

			Me.layoutManagerformeaMobileAudit.AutoSize = True
			Me.layoutManagerformeaMobileAudit.Dock = System.Windows.Forms.DockStyle.Fill
			Me.layoutManagerformeaMobileAudit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
			Me.layoutManagerformeaMobileAudit.AutoScroll = False
			Me.layoutManagerformeaMobileAudit.Location = New System.Drawing.Point(0, 0)
			Me.layoutManagerformeaMobileAudit.Size = New System.Drawing.Size(0, 0)

			Me.layoutManagerformeaMobileAudit.ColumnCount = 2
			Me.layoutManagerformeaMobileAudit.RowCount = 5
			Me.layoutManagerformeaMobileAudit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
			Me.layoutManagerformeaMobileAudit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())

			Me.layoutManagerformeaMobileAudit.RowStyles.Add(New System.Windows.Forms.RowStyle())
			Me.layoutManagerformeaMobileAudit.RowStyles.Add(New System.Windows.Forms.RowStyle())
			Me.layoutManagerformeaMobileAudit.RowStyles.Add(New System.Windows.Forms.RowStyle())
			Me.layoutManagerformeaMobileAudit.RowStyles.Add(New System.Windows.Forms.RowStyle())
			Me.layoutManagerformeaMobileAudit.RowStyles.Add(New System.Windows.Forms.RowStyle())


			Me.label1MobileAuditAssetNo = New Infragistics.Win.Misc.UltraLabel
			Me.textMobileAuditAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
			Me.label1MobileAuditTypeID = New Infragistics.Win.Misc.UltraLabel
			Me.textMobileAuditTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
			Me.label1MobileAuditSiteCode = New Infragistics.Win.Misc.UltraLabel
			Me.textMobileAuditSiteCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
			Me.label1MobileAuditLocationCode = New Infragistics.Win.Misc.UltraLabel
			Me.textMobileAuditLocationCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
			CType(Me.textMobileAuditAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.textMobileAuditTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.textMobileAuditSiteCode, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.textMobileAuditLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.dseaMobileAuditDataSet1 = New ZenlaRix.eaMobileAuditDataSet
			CType(Me.dseaMobileAuditDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.SuspendLayout()
			'
			'dseaMobileAudit
			'
			Me.dseaMobileAuditDataSet1.DataSetName = "dseaMobileAudit"
			Me.dseaMobileAuditDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
			'
			'bindingSourceeaMobileAudit
			'
			Me.bindingSourceeaMobileAudit.DataSource = Me.dseaMobileAuditDataSet1
			Me.bindingSourceeaMobileAudit.DataMember = "eaMobileAudit"
			CType(Me.bindingSourceeaMobileAudit, System.ComponentModel.ISupportInitialize).BeginInit()
			' 
			' label1MobileAuditAssetNo
			' 
			Me.label1MobileAuditAssetNo.Location = New System.Drawing.Point(0, 0)
			Me.label1MobileAuditAssetNo.Name = "label1MobileAuditAssetNo"
			Me.label1MobileAuditAssetNo.TabIndex = 1
			Me.label1MobileAuditAssetNo.Tag = "labelMobileAuditAssetNo"
			Me.label1MobileAuditAssetNo.Text = "Audit Asset No:"
			Me.label1MobileAuditAssetNo.StyleSetName = "FieldUltraLabel"

			Me.label1MobileAuditAssetNo.AutoSize = True
			Me.label1MobileAuditAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
			Me.label1MobileAuditAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
			Me.label1MobileAuditAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
			Me.label1MobileAuditAssetNo.BackColor = System.Drawing.Color.Transparent

			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.label1MobileAuditAssetNo, 0, 0)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.label1MobileAuditAssetNo, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.label1MobileAuditAssetNo, 1)
	 
			Me.label1MobileAuditAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
			Me.label1MobileAuditAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
			Me.label1MobileAuditAssetNo.Size = New System.Drawing.Size(110, 23) 
			' 
			' textMobileAuditAssetNo
			' 
			Me.textMobileAuditAssetNo.Location = New System.Drawing.Point(0, 0)
			Me.textMobileAuditAssetNo.Name = "textMobileAuditAssetNo"
			Me.textMobileAuditAssetNo.Tag = "MobileAuditAssetNo"
			Me.textMobileAuditAssetNo.TabIndex = 0

			Me.textMobileAuditAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
			AddHandler textMobileAuditAssetNo.MouseEnter, AddressOf mouseEnter_Text
			Me.textMobileAuditAssetNo.ReadOnly = False
			Me.textMobileAuditAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileAudit, "MobileAuditAssetNo"))
			Me.textMobileAuditAssetNo.MaxLength = 50
			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.textMobileAuditAssetNo, 1, 0)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.textMobileAuditAssetNo, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.textMobileAuditAssetNo, 1)
			Me.textMobileAuditAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
			Me.textMobileAuditAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
			Me.textMobileAuditAssetNo.Size = New System.Drawing.Size(366, 22) 
			' 
			' label1MobileAuditTypeID
			' 
			Me.label1MobileAuditTypeID.Location = New System.Drawing.Point(0, 0)
			Me.label1MobileAuditTypeID.Name = "label1MobileAuditTypeID"
			Me.label1MobileAuditTypeID.TabIndex = 1
			Me.label1MobileAuditTypeID.Tag = "labelMobileAuditTypeID"
			Me.label1MobileAuditTypeID.Text = "Mobile Audit Type ID:"
			Me.label1MobileAuditTypeID.StyleSetName = "FieldUltraLabel"

			Me.label1MobileAuditTypeID.AutoSize = True
			Me.label1MobileAuditTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
			Me.label1MobileAuditTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
			Me.label1MobileAuditTypeID.Appearance.ForeColor = System.Drawing.Color.Black
			Me.label1MobileAuditTypeID.BackColor = System.Drawing.Color.Transparent

			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.label1MobileAuditTypeID, 0, 1)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.label1MobileAuditTypeID, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.label1MobileAuditTypeID, 1)
	 
			Me.label1MobileAuditTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
			Me.label1MobileAuditTypeID.MinimumSize = New System.Drawing.Size(0, 0)
			Me.label1MobileAuditTypeID.Size = New System.Drawing.Size(149, 23) 
			' 
			' textMobileAuditTypeID
			' 
			Me.textMobileAuditTypeID.Location = New System.Drawing.Point(0, 0)
			Me.textMobileAuditTypeID.Name = "textMobileAuditTypeID"
			Me.textMobileAuditTypeID.Tag = "MobileAuditTypeID"
			Me.textMobileAuditTypeID.TabIndex = 0

			Me.textMobileAuditTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left
			AddHandler textMobileAuditTypeID.MouseEnter, AddressOf mouseEnter_Text
			Me.textMobileAuditTypeID.ReadOnly = False
			Me.textMobileAuditTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			AddHandler textMobileAuditTypeID.Enter, AddressOf numericEditor_Enter
			Me.textMobileAuditTypeID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileAudit, "MobileAuditTypeID"))
			Me.textMobileAuditTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
			Me.textMobileAuditTypeID.MaskInput = "{LOC}-nnnnn"
			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.textMobileAuditTypeID, 1, 1)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.textMobileAuditTypeID, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.textMobileAuditTypeID, 1)
			Me.textMobileAuditTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
			Me.textMobileAuditTypeID.MinimumSize = New System.Drawing.Size(51, 22)
			Me.textMobileAuditTypeID.Size = New System.Drawing.Size(51, 22) 
			' 
			' label1MobileAuditSiteCode
			' 
			Me.label1MobileAuditSiteCode.Location = New System.Drawing.Point(0, 0)
			Me.label1MobileAuditSiteCode.Name = "label1MobileAuditSiteCode"
			Me.label1MobileAuditSiteCode.TabIndex = 1
			Me.label1MobileAuditSiteCode.Tag = "labelMobileAuditSiteCode"
			Me.label1MobileAuditSiteCode.Text = "Mobile Audit Site Code:"
			Me.label1MobileAuditSiteCode.StyleSetName = "FieldUltraLabel"

			Me.label1MobileAuditSiteCode.AutoSize = True
			Me.label1MobileAuditSiteCode.Anchor = System.Windows.Forms.AnchorStyles.Left
			Me.label1MobileAuditSiteCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
			Me.label1MobileAuditSiteCode.Appearance.ForeColor = System.Drawing.Color.Black
			Me.label1MobileAuditSiteCode.BackColor = System.Drawing.Color.Transparent

			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.label1MobileAuditSiteCode, 0, 2)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.label1MobileAuditSiteCode, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.label1MobileAuditSiteCode, 1)
	 
			Me.label1MobileAuditSiteCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
			Me.label1MobileAuditSiteCode.MinimumSize = New System.Drawing.Size(0, 0)
			Me.label1MobileAuditSiteCode.Size = New System.Drawing.Size(159, 23) 
			' 
			' textMobileAuditSiteCode
			' 
			Me.textMobileAuditSiteCode.Location = New System.Drawing.Point(0, 0)
			Me.textMobileAuditSiteCode.Name = "textMobileAuditSiteCode"
			Me.textMobileAuditSiteCode.Tag = "MobileAuditSiteCode"
			Me.textMobileAuditSiteCode.TabIndex = 0

			Me.textMobileAuditSiteCode.Anchor = System.Windows.Forms.AnchorStyles.Left
			AddHandler textMobileAuditSiteCode.MouseEnter, AddressOf mouseEnter_Text
			Me.textMobileAuditSiteCode.ReadOnly = False
			Me.textMobileAuditSiteCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileAudit, "MobileAuditSiteCode"))
			Me.textMobileAuditSiteCode.MaxLength = 50
			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.textMobileAuditSiteCode, 1, 2)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.textMobileAuditSiteCode, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.textMobileAuditSiteCode, 1)
			Me.textMobileAuditSiteCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
			Me.textMobileAuditSiteCode.MinimumSize = New System.Drawing.Size(366, 22)
			Me.textMobileAuditSiteCode.Size = New System.Drawing.Size(366, 22) 
			' 
			' label1MobileAuditLocationCode
			' 
			Me.label1MobileAuditLocationCode.Location = New System.Drawing.Point(0, 0)
			Me.label1MobileAuditLocationCode.Name = "label1MobileAuditLocationCode"
			Me.label1MobileAuditLocationCode.TabIndex = 1
			Me.label1MobileAuditLocationCode.Tag = "labelMobileAuditLocationCode"
			Me.label1MobileAuditLocationCode.Text = "Mobile Audit Location Code:"
			Me.label1MobileAuditLocationCode.StyleSetName = "FieldUltraLabel"

			Me.label1MobileAuditLocationCode.AutoSize = True
			Me.label1MobileAuditLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
			Me.label1MobileAuditLocationCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
			Me.label1MobileAuditLocationCode.Appearance.ForeColor = System.Drawing.Color.Black
			Me.label1MobileAuditLocationCode.BackColor = System.Drawing.Color.Transparent

			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.label1MobileAuditLocationCode, 0, 3)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.label1MobileAuditLocationCode, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.label1MobileAuditLocationCode, 1)
	 
			Me.label1MobileAuditLocationCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
			Me.label1MobileAuditLocationCode.MinimumSize = New System.Drawing.Size(0, 0)
			Me.label1MobileAuditLocationCode.Size = New System.Drawing.Size(188, 23) 
			' 
			' textMobileAuditLocationCode
			' 
			Me.textMobileAuditLocationCode.Location = New System.Drawing.Point(0, 0)
			Me.textMobileAuditLocationCode.Name = "textMobileAuditLocationCode"
			Me.textMobileAuditLocationCode.Tag = "MobileAuditLocationCode"
			Me.textMobileAuditLocationCode.TabIndex = 0

			Me.textMobileAuditLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left
			AddHandler textMobileAuditLocationCode.MouseEnter, AddressOf mouseEnter_Text
			Me.textMobileAuditLocationCode.ReadOnly = False
			Me.textMobileAuditLocationCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileAudit, "MobileAuditLocationCode"))
			Me.textMobileAuditLocationCode.MaxLength = 50
			Me.layoutManagerformeaMobileAudit.Controls.Add(Me.textMobileAuditLocationCode, 1, 3)
			Me.layoutManagerformeaMobileAudit.SetColumnSpan(Me.textMobileAuditLocationCode, 1)
			Me.layoutManagerformeaMobileAudit.SetRowSpan(Me.textMobileAuditLocationCode, 1)
			Me.textMobileAuditLocationCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
			Me.textMobileAuditLocationCode.MinimumSize = New System.Drawing.Size(366, 22)
			Me.textMobileAuditLocationCode.Size = New System.Drawing.Size(366, 22)

			Me.Controls.Add(Me.layoutManagerformeaMobileAudit)

			'
			' SetNullItem
			' 
			Me.SetNullItem.Index = 0
			Me.SetNullItem.Text = "Set Null"
			AddHandler SetNullItem.Click, AddressOf SetNullItem_Click
			' 
			' contextMenu1
			' 
			AddHandler contextMenu1.Popup, AddressOf contextMenu1_Popup
			Me.contextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetNullItem})
			' 
			' errorProvider1
			' 
			Me.errorProvider1.DataSource = Me.bindingSourceeaMobileAudit
			' 
			' errorProviderValidator1
			' 
			Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
			'
			'eaMobileAuditFormUserControl
			'
			Me.Name = "eaMobileAuditFormUserControl"
			Me.Text = "eaMobileAudit"
			Me.AutoSize = True
			Me.AutoScroll = True
			AddHandler MyBase.Load, New System.EventHandler(AddressOf Me.eaMobileAuditFormUserControl_Load)
			Me.layoutManagerformeaMobileAudit.ResumeLayout(False)
			Me.layoutManagerformeaMobileAudit.PerformLayout()
			CType(Me.bindingSourceeaMobileAudit, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.textMobileAuditAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.textMobileAuditTypeID, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.textMobileAuditSiteCode, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.textMobileAuditLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.dseaMobileAuditDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)
			Me.PerformLayout()

		End Sub

	End Class

End Namespace
