Namespace SmartParts
Partial Class vwContactsUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strFirstName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strLastName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1intCompanyID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwContacts As vwContactsUserDataGrid
    Private layoutManagerformvwContacts As System.Windows.Forms.TableLayoutPanel
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

#End Region

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwContactsUserControl))
        Me.layoutManagerformvwContacts = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwContacts.SuspendLayout()
        Me.layoutManagerformvwContacts.AutoSize = True
        Me.layoutManagerformvwContacts.Dock = DockStyle.Fill
        Me.layoutManagerformvwContacts.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwContacts.AutoScroll = False
        Me.layoutManagerformvwContacts.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwContacts.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwContacts.ColumnCount = 2
        Me.layoutManagerformvwContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContacts.RowCount = 5
        Me.layoutManagerformvwContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContacts.RowStyles.Add(New RowStyle)
        Me.label1strCode = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strFirstName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strLastName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1intCompanyID = New Infragistics.Win.Misc.UltraLabel
        Me.textintCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwContacts = New vwContactsUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strCode
        '
        Me.label1strCode.Name = "label1strCode"
        Me.label1strCode.TabIndex = 1
        Me.label1strCode.Tag = "labelstrCode"
        Me.label1strCode.AutoSize = True
        Me.label1strCode.StyleSetName = "FieldUltraLabel"
        Me.label1strCode.Text = "str Code :"
        Me.label1strCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strCode.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strCode.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwContacts.Controls.Add(Me.label1strCode, 0, 0)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.label1strCode, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.label1strCode, 1)
        Me.label1strCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strCode.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrCode
        '
        Me.textstrCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrCode.Name = "textstrCode"
        Me.textstrCode.Tag = "strCode"
        Me.textstrCode.TabIndex = 0
        Me.textstrCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrCode.MaxLength = 50
        Me.layoutManagerformvwContacts.Controls.Add(Me.textstrCode, 1, 0)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.textstrCode, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.textstrCode, 1)
        Me.textstrCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strFirstName
        '
        Me.label1strFirstName.Name = "label1strFirstName"
        Me.label1strFirstName.TabIndex = 3
        Me.label1strFirstName.Tag = "labelstrFirstName"
        Me.label1strFirstName.AutoSize = True
        Me.label1strFirstName.StyleSetName = "FieldUltraLabel"
        Me.label1strFirstName.Text = "str First Name :"
        Me.label1strFirstName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strFirstName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strFirstName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwContacts.Controls.Add(Me.label1strFirstName, 0, 1)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.label1strFirstName, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.label1strFirstName, 1)
        Me.label1strFirstName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strFirstName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrFirstName
        '
        Me.textstrFirstName.Location = New System.Drawing.Point(0, 0)
        Me.textstrFirstName.Name = "textstrFirstName"
        Me.textstrFirstName.Tag = "strFirstName"
        Me.textstrFirstName.TabIndex = 2
        Me.textstrFirstName.Size = New System.Drawing.Size(366, 22)
        Me.textstrFirstName.MaxLength = 50
        Me.layoutManagerformvwContacts.Controls.Add(Me.textstrFirstName, 1, 1)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.textstrFirstName, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.textstrFirstName, 1)
        Me.textstrFirstName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrFirstName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strLastName
        '
        Me.label1strLastName.Name = "label1strLastName"
        Me.label1strLastName.TabIndex = 5
        Me.label1strLastName.Tag = "labelstrLastName"
        Me.label1strLastName.AutoSize = True
        Me.label1strLastName.StyleSetName = "FieldUltraLabel"
        Me.label1strLastName.Text = "str Last Name :"
        Me.label1strLastName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strLastName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strLastName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwContacts.Controls.Add(Me.label1strLastName, 0, 2)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.label1strLastName, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.label1strLastName, 1)
        Me.label1strLastName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strLastName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrLastName
        '
        Me.textstrLastName.Location = New System.Drawing.Point(0, 0)
        Me.textstrLastName.Name = "textstrLastName"
        Me.textstrLastName.Tag = "strLastName"
        Me.textstrLastName.TabIndex = 4
        Me.textstrLastName.Size = New System.Drawing.Size(366, 22)
        Me.textstrLastName.MaxLength = 50
        Me.layoutManagerformvwContacts.Controls.Add(Me.textstrLastName, 1, 2)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.textstrLastName, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.textstrLastName, 1)
        Me.textstrLastName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrLastName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1intCompanyID
        '
        Me.label1intCompanyID.Name = "label1intCompanyID"
        Me.label1intCompanyID.TabIndex = 7
        Me.label1intCompanyID.Tag = "labelintCompanyID"
        Me.label1intCompanyID.AutoSize = True
        Me.label1intCompanyID.StyleSetName = "FieldUltraLabel"
        Me.label1intCompanyID.Text = "int Company ID :"
        Me.label1intCompanyID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intCompanyID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intCompanyID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwContacts.Controls.Add(Me.label1intCompanyID, 0, 3)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.label1intCompanyID, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.label1intCompanyID, 1)
        Me.label1intCompanyID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intCompanyID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintCompanyID
        '
        Me.textintCompanyID.Location = New System.Drawing.Point(0, 0)
        Me.textintCompanyID.Name = "textintCompanyID"
        Me.textintCompanyID.Tag = "intCompanyID"
        Me.textintCompanyID.TabIndex = 6
        Me.textintCompanyID.Size = New System.Drawing.Size(51, 22)
        Me.textintCompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintCompanyID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintCompanyID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintCompanyID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformvwContacts.Controls.Add(Me.textintCompanyID, 1, 3)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.textintCompanyID, 1)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.textintCompanyID, 1)
        Me.textintCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintCompanyID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwContacts
        '
        Me.layoutManagerformvwContacts.Controls.Add(Me.userControlDataGridvwContacts, 0, 4)
        Me.layoutManagerformvwContacts.SetColumnSpan(Me.userControlDataGridvwContacts, 2)
        Me.layoutManagerformvwContacts.SetRowSpan(Me.userControlDataGridvwContacts, 1)
        Me.userControlDataGridvwContacts.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwContacts.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwContacts.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwContacts)
        '
        'userControlDataGridvwContacts
        '
        Me.userControlDataGridvwContacts.Name = "userControlDataGridvwContacts"
        Me.userControlDataGridvwContacts.Dock = DockStyle.Fill
        Me.userControlDataGridvwContacts.DockPadding.All = 5
        Me.userControlDataGridvwContacts.FillAtStartup = False
        Me.userControlDataGridvwContacts.TabIndex = 10
        Me.userControlDataGridvwContacts.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwContacts.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwContacts.DataGrid
        '
        'vwContactsUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwContactsWorkWith"
        Me.Text = "Work With vwContacts"
        AddHandler Me.Load, New EventHandler(AddressOf vwContactsUserControl_Load)
        Me.layoutManagerformvwContacts.ResumeLayout(False)
        Me.layoutManagerformvwContacts.PerformLayout()
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
