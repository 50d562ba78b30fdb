Namespace SmartParts
Partial Class vwNonEmployeeContactsUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intCompanyID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintCompanyID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwNonEmployeeContacts As vwNonEmployeeContactsUserDataGrid
    Private layoutManagerformvwNonEmployeeContacts As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwNonEmployeeContactsUserControl))
        Me.layoutManagerformvwNonEmployeeContacts = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwNonEmployeeContacts.SuspendLayout()
        Me.layoutManagerformvwNonEmployeeContacts.AutoSize = True
        Me.layoutManagerformvwNonEmployeeContacts.Dock = DockStyle.Fill
        Me.layoutManagerformvwNonEmployeeContacts.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwNonEmployeeContacts.AutoScroll = False
        Me.layoutManagerformvwNonEmployeeContacts.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwNonEmployeeContacts.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwNonEmployeeContacts.ColumnCount = 2
        Me.layoutManagerformvwNonEmployeeContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwNonEmployeeContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwNonEmployeeContacts.RowCount = 2
        Me.layoutManagerformvwNonEmployeeContacts.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwNonEmployeeContacts.RowStyles.Add(New RowStyle)
        Me.label1intCompanyID = New Infragistics.Win.Misc.UltraLabel
        Me.textintCompanyID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwNonEmployeeContacts = New vwNonEmployeeContactsUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformvwNonEmployeeContacts.Controls.Add(Me.label1intCompanyID, 0, 0)
        Me.layoutManagerformvwNonEmployeeContacts.SetColumnSpan(Me.label1intCompanyID, 1)
        Me.layoutManagerformvwNonEmployeeContacts.SetRowSpan(Me.label1intCompanyID, 1)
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
        Me.layoutManagerformvwNonEmployeeContacts.Controls.Add(Me.textintCompanyID, 1, 0)
        Me.layoutManagerformvwNonEmployeeContacts.SetColumnSpan(Me.textintCompanyID, 1)
        Me.layoutManagerformvwNonEmployeeContacts.SetRowSpan(Me.textintCompanyID, 1)
        Me.textintCompanyID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintCompanyID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwNonEmployeeContacts
        '
        Me.layoutManagerformvwNonEmployeeContacts.Controls.Add(Me.userControlDataGridvwNonEmployeeContacts, 0, 1)
        Me.layoutManagerformvwNonEmployeeContacts.SetColumnSpan(Me.userControlDataGridvwNonEmployeeContacts, 2)
        Me.layoutManagerformvwNonEmployeeContacts.SetRowSpan(Me.userControlDataGridvwNonEmployeeContacts, 1)
        Me.userControlDataGridvwNonEmployeeContacts.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwNonEmployeeContacts.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwNonEmployeeContacts.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwNonEmployeeContacts)
        '
        'userControlDataGridvwNonEmployeeContacts
        '
        Me.userControlDataGridvwNonEmployeeContacts.Name = "userControlDataGridvwNonEmployeeContacts"
        Me.userControlDataGridvwNonEmployeeContacts.Dock = DockStyle.Fill
        Me.userControlDataGridvwNonEmployeeContacts.DockPadding.All = 5
        Me.userControlDataGridvwNonEmployeeContacts.FillAtStartup = False
        Me.userControlDataGridvwNonEmployeeContacts.TabIndex = 4
        Me.userControlDataGridvwNonEmployeeContacts.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwNonEmployeeContacts.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwNonEmployeeContacts.DataGrid
        '
        'vwNonEmployeeContactsUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwNonEmployeeContactsWorkWith"
        Me.Text = "Work With vwNonEmployeeContacts"
        AddHandler Me.Load, New EventHandler(AddressOf vwNonEmployeeContactsUserControl_Load)
        Me.layoutManagerformvwNonEmployeeContacts.ResumeLayout(False)
        Me.layoutManagerformvwNonEmployeeContacts.PerformLayout()
        CType(Me.textintCompanyID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
