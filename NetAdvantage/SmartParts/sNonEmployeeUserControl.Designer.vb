Namespace SmartParts
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sNonEmployeeUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private layoutManagerformxContacts As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1intCompanyId As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintCompanyId As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridsNonEmployee As sNonEmployeeUserDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sNonEmployeeUserControl))
        Me.layoutManagerformxContacts = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformxContacts.SuspendLayout()
        Me.layoutManagerformxContacts.AutoSize = True
        Me.layoutManagerformxContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformxContacts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformxContacts.AutoScroll = False
        Me.layoutManagerformxContacts.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformxContacts.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformxContacts.ColumnCount = 2
        Me.layoutManagerformxContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformxContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformxContacts.RowCount = 2
        Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1intCompanyId = New Infragistics.Win.Misc.UltraLabel
        Me.textintCompanyId = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridsNonEmployee = New sNonEmployeeUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintCompanyId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intCompanyId
        '
        Me.label1intCompanyId.Name = "label1intCompanyId"
        Me.label1intCompanyId.TabIndex = 1
        Me.label1intCompanyId.Tag = "labelintCompanyId"
        Me.label1intCompanyId.AutoSize = True
        Me.label1intCompanyId.StyleSetName = "FieldUltraLabel"
        Me.label1intCompanyId.Text = "int Company Id :"
        Me.label1intCompanyId.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intCompanyId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1intCompanyId.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformxContacts.Controls.Add(Me.label1intCompanyId, 0, 0)
        Me.layoutManagerformxContacts.SetColumnSpan(Me.label1intCompanyId, 1)
        Me.layoutManagerformxContacts.SetRowSpan(Me.label1intCompanyId, 1)
        Me.label1intCompanyId.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intCompanyId.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintCompanyId
        '
        Me.textintCompanyId.Location = New System.Drawing.Point(0, 0)
        Me.textintCompanyId.Name = "textintCompanyId"
        Me.textintCompanyId.Tag = "intCompanyId"
        Me.textintCompanyId.TabIndex = 0
        Me.textintCompanyId.Size = New System.Drawing.Size(51, 22)
        Me.textintCompanyId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintCompanyId.Enter, AddressOf Me.numericEditor_Enter
        Me.textintCompanyId.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintCompanyId.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformxContacts.Controls.Add(Me.textintCompanyId, 1, 0)
        Me.layoutManagerformxContacts.SetColumnSpan(Me.textintCompanyId, 1)
        Me.layoutManagerformxContacts.SetRowSpan(Me.textintCompanyId, 1)
        Me.textintCompanyId.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintCompanyId.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridsNonEmployee
        '
        Me.layoutManagerformxContacts.Controls.Add(Me.userControlDataGridsNonEmployee, 0, 1)
        Me.layoutManagerformxContacts.SetColumnSpan(Me.userControlDataGridsNonEmployee, 2)
        Me.layoutManagerformxContacts.SetRowSpan(Me.userControlDataGridsNonEmployee, 1)
        Me.userControlDataGridsNonEmployee.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridsNonEmployee.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridsNonEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformxContacts)
        Me.userControlDataGridsNonEmployee.Name = "userControlDataGridsNonEmployee"
        Me.userControlDataGridsNonEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsNonEmployee.DockPadding.All = 5
        Me.userControlDataGridsNonEmployee.FillAtStartup = false
        Me.userControlDataGridsNonEmployee.TabIndex = 6
        Me.userControlDataGridsNonEmployee.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsNonEmployee.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsNonEmployee.DataGrid
        '
        'sNonEmployeeUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "xContactsWorkWith"
        Me.Text = "Work With xContacts"
        AddHandler Me.Load, AddressOf Me.sNonEmployeeUserControl_Load
        Me.layoutManagerformxContacts.ResumeLayout(False)
        Me.layoutManagerformxContacts.PerformLayout()
        CType(Me.textintCompanyId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
