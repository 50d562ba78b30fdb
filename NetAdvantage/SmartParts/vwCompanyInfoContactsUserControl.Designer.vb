Namespace SmartParts
Partial Class vwCompanyInfoContactsUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intCompanyID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1blnActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkblnActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwCompanyInfoContacts As vwCompanyInfoContactsUserDataGrid
    Private layoutManagerformvwCompanyInfoContacts As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCompanyInfoContactsUserControl))
        Me.layoutManagerformvwCompanyInfoContacts = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwCompanyInfoContacts.SuspendLayout()
        Me.layoutManagerformvwCompanyInfoContacts.AutoSize = True
        Me.layoutManagerformvwCompanyInfoContacts.Dock = DockStyle.Fill
        Me.layoutManagerformvwCompanyInfoContacts.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwCompanyInfoContacts.AutoScroll = False
        Me.layoutManagerformvwCompanyInfoContacts.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwCompanyInfoContacts.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwCompanyInfoContacts.ColumnCount = 2
        Me.layoutManagerformvwCompanyInfoContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCompanyInfoContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCompanyInfoContacts.RowCount = 3
        Me.layoutManagerformvwCompanyInfoContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanyInfoContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanyInfoContacts.RowStyles.Add(New RowStyle)
        Me.label1intCompanyID = New Infragistics.Win.Misc.UltraLabel
        Me.textintCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1blnActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkblnActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridvwCompanyInfoContacts = New vwCompanyInfoContactsUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkblnActive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intCompanyID
        '
        Me.label1intCompanyID.Name = "label1intCompanyID"
        Me.label1intCompanyID.TabIndex = 1
        Me.label1intCompanyID.Tag = "labelintCompanyID"
        Me.label1intCompanyID.AutoSize = True
        Me.label1intCompanyID.StyleSetName = "FieldUltraLabel"
        Me.label1intCompanyID.Text = "int Company ID :"
        Me.label1intCompanyID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intCompanyID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intCompanyID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanyInfoContacts.Controls.Add(Me.label1intCompanyID, 0, 0)
        Me.layoutManagerformvwCompanyInfoContacts.SetColumnSpan(Me.label1intCompanyID, 1)
        Me.layoutManagerformvwCompanyInfoContacts.SetRowSpan(Me.label1intCompanyID, 1)
        Me.label1intCompanyID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intCompanyID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintCompanyID
        '
        Me.textintCompanyID.Location = New System.Drawing.Point(0, 0)
        Me.textintCompanyID.Name = "textintCompanyID"
        Me.textintCompanyID.Tag = "intCompanyID"
        Me.textintCompanyID.TabIndex = 0
        Me.textintCompanyID.Size = New System.Drawing.Size(51, 22)
        Me.textintCompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintCompanyID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintCompanyID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintCompanyID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformvwCompanyInfoContacts.Controls.Add(Me.textintCompanyID, 1, 0)
        Me.layoutManagerformvwCompanyInfoContacts.SetColumnSpan(Me.textintCompanyID, 1)
        Me.layoutManagerformvwCompanyInfoContacts.SetRowSpan(Me.textintCompanyID, 1)
        Me.textintCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintCompanyID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'label1blnActive
        '
        Me.label1blnActive.Name = "label1blnActive"
        Me.label1blnActive.TabIndex = 3
        Me.label1blnActive.Tag = "labelblnActive"
        Me.label1blnActive.AutoSize = True
        Me.label1blnActive.StyleSetName = "FieldUltraLabel"
        Me.label1blnActive.Text = "bln Active :"
        Me.label1blnActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1blnActive.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1blnActive.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanyInfoContacts.Controls.Add(Me.label1blnActive, 0, 1)
        Me.layoutManagerformvwCompanyInfoContacts.SetColumnSpan(Me.label1blnActive, 1)
        Me.layoutManagerformvwCompanyInfoContacts.SetRowSpan(Me.label1blnActive, 1)
        Me.label1blnActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1blnActive.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkblnActive
        '
        Me.checkblnActive.Location = New System.Drawing.Point(0, 0)
        Me.checkblnActive.Name = "checkblnActive"
        Me.checkblnActive.Tag = "blnActive"
        Me.checkblnActive.TabIndex = 2
        Me.checkblnActive.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformvwCompanyInfoContacts.Controls.Add(Me.checkblnActive, 1, 1)
        Me.layoutManagerformvwCompanyInfoContacts.SetColumnSpan(Me.checkblnActive, 1)
        Me.layoutManagerformvwCompanyInfoContacts.SetRowSpan(Me.checkblnActive, 1)
        Me.checkblnActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkblnActive.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'userControlDataGridvwCompanyInfoContacts
        '
        Me.layoutManagerformvwCompanyInfoContacts.Controls.Add(Me.userControlDataGridvwCompanyInfoContacts, 0, 2)
        Me.layoutManagerformvwCompanyInfoContacts.SetColumnSpan(Me.userControlDataGridvwCompanyInfoContacts, 2)
        Me.layoutManagerformvwCompanyInfoContacts.SetRowSpan(Me.userControlDataGridvwCompanyInfoContacts, 1)
        Me.userControlDataGridvwCompanyInfoContacts.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCompanyInfoContacts.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCompanyInfoContacts.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwCompanyInfoContacts)
        '
        'userControlDataGridvwCompanyInfoContacts
        '
        Me.userControlDataGridvwCompanyInfoContacts.Name = "userControlDataGridvwCompanyInfoContacts"
        Me.userControlDataGridvwCompanyInfoContacts.Dock = DockStyle.Fill
        Me.userControlDataGridvwCompanyInfoContacts.DockPadding.All = 5
        Me.userControlDataGridvwCompanyInfoContacts.FillAtStartup = False
        Me.userControlDataGridvwCompanyInfoContacts.TabIndex = 6
        Me.userControlDataGridvwCompanyInfoContacts.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCompanyInfoContacts.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCompanyInfoContacts.DataGrid
        '
        'vwCompanyInfoContactsUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwCompanyInfoContactsWorkWith"
        Me.Text = "Work With vwCompanyInfoContacts"
        AddHandler Me.Load, New EventHandler(AddressOf vwCompanyInfoContactsUserControl_Load)
        Me.layoutManagerformvwCompanyInfoContacts.ResumeLayout(False)
        Me.layoutManagerformvwCompanyInfoContacts.PerformLayout()
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkblnActive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
