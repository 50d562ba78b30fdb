Namespace SmartParts
Partial Class vwReportsEmployeeUserControl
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportsEmployeeUserControl))
        Me.layoutManagerformxContacts = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformxContacts.SuspendLayout()
        '
        'layoutManagerformxContacts
        '
        CType(Me.layoutManagerformxContacts, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformxContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformxContacts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformxContacts.AutoScroll = False
        Me.layoutManagerformxContacts.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformxContacts.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformxContacts.ColumnCount = 2
        Me.layoutManagerformxContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformxContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformxContacts.RowCount = 2
        Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformxContacts.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strDepartmentCode = New Infragistics.Win.Misc.UltraLabel
        Me.textstrDepartmentCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwReportsEmployee = New vwReportsEmployeeUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrDepartmentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strDepartmentCode
        '
        Me.label1strDepartmentCode.Name = "label1strDepartmentCode"
        Me.label1strDepartmentCode.TabIndex = 1
        Me.label1strDepartmentCode.Tag = "labelstrDepartmentCode"
        Me.label1strDepartmentCode.AutoSize = True
        Me.label1strDepartmentCode.StyleSetName = "FieldUltraLabel"
        Me.label1strDepartmentCode.Text = "str Department Code :"
        Me.label1strDepartmentCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strDepartmentCode.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles))
        Me.label1strDepartmentCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformxContacts.Controls.Add(Me.label1strDepartmentCode, 0, 0)
        Me.layoutManagerformxContacts.SetColumnSpan(Me.label1strDepartmentCode, 1)
        Me.layoutManagerformxContacts.SetRowSpan(Me.label1strDepartmentCode, 1)
        Me.label1strDepartmentCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strDepartmentCode.MinimumSize = New System.Drawing.Size(0, 0)

        '
        'textstrDepartmentCode
        '
        Me.textstrDepartmentCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrDepartmentCode.Name = "textstrDepartmentCode"
        Me.textstrDepartmentCode.Tag = "strDepartmentCode"
        Me.textstrDepartmentCode.TabIndex = 0
        Me.textstrDepartmentCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrDepartmentCode.MaxLength = 50
        Me.layoutManagerformxContacts.Controls.Add(Me.textstrDepartmentCode, 1, 0)
        Me.layoutManagerformxContacts.SetColumnSpan(Me.textstrDepartmentCode, 1)
        Me.layoutManagerformxContacts.SetRowSpan(Me.textstrDepartmentCode, 1)
        Me.textstrDepartmentCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrDepartmentCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwReportsEmployee
        '
        Me.layoutManagerformxContacts.Controls.Add(Me.userControlDataGridvwReportsEmployee, 0, 1)
        Me.layoutManagerformxContacts.SetColumnSpan(Me.userControlDataGridvwReportsEmployee, 2)
        Me.layoutManagerformxContacts.SetRowSpan(Me.userControlDataGridvwReportsEmployee, 1)
        Me.userControlDataGridvwReportsEmployee.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReportsEmployee.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwReportsEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'vwReportsEmployeeUserControl
        '
        'Add Panel to Form 
        Me.Controls.Add(Me.layoutManagerformxContacts)
        '
        'userControlDataGridvwReportsEmployee
        '
        Me.userControlDataGridvwReportsEmployee.Name = "userControlDataGridvwReportsEmployee"
        Me.userControlDataGridvwReportsEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportsEmployee.DockPadding.All = 5
        Me.userControlDataGridvwReportsEmployee.FillAtStartup = False
        Me.userControlDataGridvwReportsEmployee.TabIndex = 6
        Me.userControlDataGridvwReportsEmployee.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportsEmployee.Size = New System.Drawing.Size(645, 350)

        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportsEmployee.DataGrid

        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        '
        'Me
        '
        Me.Name = "vwReportsEmployeeWorkWith"
        Me.Text = "Work With vwReportsEmployee"
        AddHandler MyBase.Load, New EventHandler(AddressOf Me.vwReportsEmployeeUserControl_Load)
        Me.layoutManagerformxContacts.ResumeLayout(False)
        Me.layoutManagerformxContacts.PerformLayout()
        CType(Me.textstrDepartmentCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents label1strDepartmentCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrDepartmentCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportsEmployee As NetAdvantage.SmartParts.vwReportsEmployeeUserDataGrid
    Private layoutManagerformxContacts As System.Windows.Forms.TableLayoutPanel
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

End Class
End Namespace
