Imports System.Resources
Imports Infragistics.Win
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Win
Imports Infragistics.Win.UltraWinEditors
Imports Deklarit.Framework

Namespace SmartParts
    Partial Public Class eaMobileCheckOutFormUserControl
        Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

        'UserControl overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose( _
            ByVal disposing As Boolean)

            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If

            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim editorButton13 As Infragistics.Win.UltraWinEditors.EditorButton
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(eaMobileCheckOutFormUserControl))
            Me.contextMenu1 = New System.Windows.Forms.ContextMenu()
            Me.SetNullItem = New System.Windows.Forms.MenuItem()
            Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.errorProviderValidator1 = New Deklarit.Win.ErrorProviderValidator(Me.components)
            Me.bindingSourceeaMobileCheckOut = New System.Windows.Forms.BindingSource(Me.components)
            CType(Me.bindingSourceeaMobileCheckOut, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.layoutManagerformeaMobileCheckOut = New System.Windows.Forms.TableLayoutPanel()
            Me.layoutManagerformeaMobileCheckOut.SuspendLayout()
            CType(Me.layoutManagerformeaMobileCheckOut, System.Windows.Forms.Panel).AutoSize = True
            Me.layoutManagerformeaMobileCheckOut.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformeaMobileCheckOut.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformeaMobileCheckOut.AutoScroll = False
            Me.layoutManagerformeaMobileCheckOut.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformeaMobileCheckOut.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformeaMobileCheckOut.ColumnCount = 2
            Me.layoutManagerformeaMobileCheckOut.RowCount = 4
            Me.layoutManagerformeaMobileCheckOut.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaMobileCheckOut.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformeaMobileCheckOut.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaMobileCheckOut.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaMobileCheckOut.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.layoutManagerformeaMobileCheckOut.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.label1ContactID = New Infragistics.Win.Misc.UltraLabel()
            Me.textContactID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
            Me.label1MobileCheckOutAssetNo = New Infragistics.Win.Misc.UltraLabel()
            Me.textMobileCheckOutAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.label1MobileCheckOutDueDate = New Infragistics.Win.Misc.UltraLabel()
            Me.datePickerMobileCheckOutDueDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
            CType(Me.textContactID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.textMobileCheckOutAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.dseaMobileCheckOutDataSet1 = New ZenlaRix.eaMobileCheckOutDataSet()
            CType(Me.dseaMobileCheckOutDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'dseaMobileCheckOutDataSet1
            '
            Me.dseaMobileCheckOutDataSet1.DataSetName = "dseaMobileCheckOut"
            Me.dseaMobileCheckOutDataSet1.Locale = New System.Globalization.CultureInfo("en-AU")
            '
            'bindingsourceeaMobileCheckOut
            '
            Me.bindingSourceeaMobileCheckOut.DataSource = Me.dseaMobileCheckOutDataSet1
            Me.bindingSourceeaMobileCheckOut.DataMember = "eaMobileCheckOut"
            CType(Me.bindingSourceeaMobileCheckOut, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'label1ContactID
            '
            Me.label1ContactID.Location = New System.Drawing.Point(0, 0)
            Me.label1ContactID.Name = "label1ContactID"
            Me.label1ContactID.TabIndex = 1
            Me.label1ContactID.Tag = "labelContactID"
            Me.label1ContactID.Text = "Contact ID:"
            Me.label1ContactID.StyleSetName = "FieldUltraLabel"
            CType(Me.label1ContactID, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
            Me.label1ContactID.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1ContactID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1ContactID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1ContactID.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileCheckOut.Controls.Add(Me.label1ContactID, 0, 0)
            Me.layoutManagerformeaMobileCheckOut.SetColumnSpan(Me.label1ContactID, 1)
            Me.layoutManagerformeaMobileCheckOut.SetRowSpan(Me.label1ContactID, 1)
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
            Me.textContactID.ReadOnly = False
            Me.textContactID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textContactID.Enter, AddressOf Me.numericEditor_Enter
            Me.textContactID.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bindingSourceeaMobileCheckOut, "ContactID"))
            Me.textContactID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textContactID.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
            Me.textContactID.MinValue = New Decimal(New Integer() {-1, -1, -1, &H80000000})
            Me.textContactID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            editorButton13 = New Infragistics.Win.UltraWinEditors.EditorButton()
            editorButton13.Key = "editorButtonxContactsContactID"
            editorButton13.Tag = "editorButtonxContactsContactID"
            editorButton13.Text = "..."
            Me.textContactID.ButtonsRight.Add(editorButton13)
            AddHandler Me.textContactID.EditorButtonClick, AddressOf Me.CallPromptxContactsContactID
            Me.layoutManagerformeaMobileCheckOut.Controls.Add(Me.textContactID, 1, 0)
            Me.layoutManagerformeaMobileCheckOut.SetColumnSpan(Me.textContactID, 1)
            Me.layoutManagerformeaMobileCheckOut.SetRowSpan(Me.textContactID, 1)
            Me.textContactID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textContactID.MinimumSize = New System.Drawing.Size(119, 22)
            Me.textContactID.Size = New System.Drawing.Size(119, 22)
            '
            'label1MobileCheckOutAssetNo
            '
            Me.label1MobileCheckOutAssetNo.Location = New System.Drawing.Point(0, 0)
            Me.label1MobileCheckOutAssetNo.Name = "label1MobileCheckOutAssetNo"
            Me.label1MobileCheckOutAssetNo.TabIndex = 1
            Me.label1MobileCheckOutAssetNo.Tag = "labelMobileCheckOutAssetNo"
            Me.label1MobileCheckOutAssetNo.Text = "Mobile Check Out Asset No:"
            Me.label1MobileCheckOutAssetNo.StyleSetName = "FieldUltraLabel"
            CType(Me.label1MobileCheckOutAssetNo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
            Me.label1MobileCheckOutAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1MobileCheckOutAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1MobileCheckOutAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1MobileCheckOutAssetNo.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileCheckOut.Controls.Add(Me.label1MobileCheckOutAssetNo, 0, 1)
            Me.layoutManagerformeaMobileCheckOut.SetColumnSpan(Me.label1MobileCheckOutAssetNo, 1)
            Me.layoutManagerformeaMobileCheckOut.SetRowSpan(Me.label1MobileCheckOutAssetNo, 1)
            Me.label1MobileCheckOutAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1MobileCheckOutAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1MobileCheckOutAssetNo.Size = New System.Drawing.Size(186, 23)
            '
            'textMobileCheckOutAssetNo
            '
            Me.textMobileCheckOutAssetNo.Location = New System.Drawing.Point(0, 0)
            Me.textMobileCheckOutAssetNo.Name = "textMobileCheckOutAssetNo"
            Me.textMobileCheckOutAssetNo.Tag = "MobileCheckOutAssetNo"
            Me.textMobileCheckOutAssetNo.TabIndex = 0
            Me.textMobileCheckOutAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.textMobileCheckOutAssetNo.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.textMobileCheckOutAssetNo.ReadOnly = False
            Me.textMobileCheckOutAssetNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bindingSourceeaMobileCheckOut, "MobileCheckOutAssetNo"))
            Me.textMobileCheckOutAssetNo.MaxLength = 50
            Me.layoutManagerformeaMobileCheckOut.Controls.Add(Me.textMobileCheckOutAssetNo, 1, 1)
            Me.layoutManagerformeaMobileCheckOut.SetColumnSpan(Me.textMobileCheckOutAssetNo, 1)
            Me.layoutManagerformeaMobileCheckOut.SetRowSpan(Me.textMobileCheckOutAssetNo, 1)
            Me.textMobileCheckOutAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textMobileCheckOutAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
            Me.textMobileCheckOutAssetNo.Size = New System.Drawing.Size(366, 22)
            '
            'label1MobileCheckOutDueDate
            '
            Me.label1MobileCheckOutDueDate.Location = New System.Drawing.Point(0, 0)
            Me.label1MobileCheckOutDueDate.Name = "label1MobileCheckOutDueDate"
            Me.label1MobileCheckOutDueDate.TabIndex = 1
            Me.label1MobileCheckOutDueDate.Tag = "labelMobileCheckOutDueDate"
            Me.label1MobileCheckOutDueDate.Text = "Mobile Check Out Due Date:"
            Me.label1MobileCheckOutDueDate.StyleSetName = "FieldUltraLabel"
            CType(Me.label1MobileCheckOutDueDate, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
            Me.label1MobileCheckOutDueDate.Anchor = System.Windows.Forms.AnchorStyles.Left
            Me.label1MobileCheckOutDueDate.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1MobileCheckOutDueDate.Appearance.ForeColor = System.Drawing.Color.Black
            Me.label1MobileCheckOutDueDate.BackColor = System.Drawing.Color.Transparent
            Me.layoutManagerformeaMobileCheckOut.Controls.Add(Me.label1MobileCheckOutDueDate, 0, 2)
            Me.layoutManagerformeaMobileCheckOut.SetColumnSpan(Me.label1MobileCheckOutDueDate, 1)
            Me.layoutManagerformeaMobileCheckOut.SetRowSpan(Me.label1MobileCheckOutDueDate, 1)
            Me.label1MobileCheckOutDueDate.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1MobileCheckOutDueDate.MinimumSize = New System.Drawing.Size(0, 0)
            Me.label1MobileCheckOutDueDate.Size = New System.Drawing.Size(189, 23)
            '
            'datePickerMobileCheckOutDueDate
            '
            Me.datePickerMobileCheckOutDueDate.Location = New System.Drawing.Point(0, 0)
            Me.datePickerMobileCheckOutDueDate.Name = "datePickerMobileCheckOutDueDate"
            Me.datePickerMobileCheckOutDueDate.Tag = "MobileCheckOutDueDate"
            Me.datePickerMobileCheckOutDueDate.TabIndex = 0
            Me.datePickerMobileCheckOutDueDate.Anchor = System.Windows.Forms.AnchorStyles.Left
            AddHandler Me.datePickerMobileCheckOutDueDate.MouseEnter, AddressOf Me.mouseEnter_Text
            Me.datePickerMobileCheckOutDueDate.Enabled = True
            Me.layoutManagerformeaMobileCheckOut.Controls.Add(Me.datePickerMobileCheckOutDueDate, 1, 2)
            Me.layoutManagerformeaMobileCheckOut.SetColumnSpan(Me.datePickerMobileCheckOutDueDate, 1)
            Me.layoutManagerformeaMobileCheckOut.SetRowSpan(Me.datePickerMobileCheckOutDueDate, 1)
            Me.datePickerMobileCheckOutDueDate.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.datePickerMobileCheckOutDueDate.MinimumSize = New System.Drawing.Size(100, 22)
            Me.datePickerMobileCheckOutDueDate.Size = New System.Drawing.Size(100, 22)
            '
            'eaMobileCheckOutFormUserControl
            '
            Me.Controls.Add(Me.layoutManagerformeaMobileCheckOut)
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
            Me.errorProvider1.DataSource = Me.bindingSourceeaMobileCheckOut
            '
            'errorProviderValidator1
            '
            Me.errorProviderValidator1.ErrorProvider = Me.errorProvider1
            '
            'eaMobileCheckOut
            '
            Me.Name = "eaMobileCheckOutFormUserControl"
            Me.Text = "eaMobileCheckOut"
            Me.AutoSize = True
            Me.AutoScroll = True
            AddHandler Me.Load, AddressOf Me.eaMobileCheckOutFormUserControl_Load
            Me.layoutManagerformeaMobileCheckOut.ResumeLayout(False)
            Me.layoutManagerformeaMobileCheckOut.PerformLayout()
            CType(Me.bindingSourceeaMobileCheckOut, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textContactID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.textMobileCheckOutAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dseaMobileCheckOutDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Private WithEvents contextMenu1 As System.Windows.Forms.ContextMenu
        Private WithEvents SetNullItem As System.Windows.Forms.MenuItem
        Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
        Private WithEvents errorProvider1 As System.Windows.Forms.ErrorProvider
        Private WithEvents errorProviderValidator1 As Deklarit.Win.ErrorProviderValidator
        Private bindingSourceeaMobileCheckOut As System.Windows.Forms.BindingSource
        Protected layoutManagerformeaMobileCheckOut As System.Windows.Forms.TableLayoutPanel
        Protected WithEvents label1ContactID As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textContactID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Protected WithEvents label1MobileCheckOutAssetNo As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents textMobileCheckOutAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Protected WithEvents label1MobileCheckOutDueDate As Infragistics.Win.Misc.UltraLabel
        Protected WithEvents datePickerMobileCheckOutDueDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor

#End Region

    End Class
End Namespace
