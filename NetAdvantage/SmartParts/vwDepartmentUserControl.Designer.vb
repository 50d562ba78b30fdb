Namespace SmartParts
Partial Class vwDepartmentUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwDepartment As vwDepartmentUserDataGrid
    Private layoutManagerformvwDepartment As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwDepartmentUserControl))
        Me.layoutManagerformvwDepartment = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwDepartment.SuspendLayout()
        Me.layoutManagerformvwDepartment.AutoSize = True
        Me.layoutManagerformvwDepartment.Dock = DockStyle.Fill
        Me.layoutManagerformvwDepartment.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwDepartment.AutoScroll = False
        Me.layoutManagerformvwDepartment.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwDepartment.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwDepartment.ColumnCount = 2
        Me.layoutManagerformvwDepartment.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwDepartment.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwDepartment.RowCount = 2
        Me.layoutManagerformvwDepartment.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwDepartment.RowStyles.Add(New RowStyle)
        Me.label1strCode = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwDepartment = New vwDepartmentUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformvwDepartment.Controls.Add(Me.label1strCode, 0, 0)
        Me.layoutManagerformvwDepartment.SetColumnSpan(Me.label1strCode, 1)
        Me.layoutManagerformvwDepartment.SetRowSpan(Me.label1strCode, 1)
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
        Me.layoutManagerformvwDepartment.Controls.Add(Me.textstrCode, 1, 0)
        Me.layoutManagerformvwDepartment.SetColumnSpan(Me.textstrCode, 1)
        Me.layoutManagerformvwDepartment.SetRowSpan(Me.textstrCode, 1)
        Me.textstrCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwDepartment
        '
        Me.layoutManagerformvwDepartment.Controls.Add(Me.userControlDataGridvwDepartment, 0, 1)
        Me.layoutManagerformvwDepartment.SetColumnSpan(Me.userControlDataGridvwDepartment, 2)
        Me.layoutManagerformvwDepartment.SetRowSpan(Me.userControlDataGridvwDepartment, 1)
        Me.userControlDataGridvwDepartment.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwDepartment.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwDepartment.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwDepartment)
        '
        'userControlDataGridvwDepartment
        '
        Me.userControlDataGridvwDepartment.Name = "userControlDataGridvwDepartment"
        Me.userControlDataGridvwDepartment.Dock = DockStyle.Fill
        Me.userControlDataGridvwDepartment.DockPadding.All = 5
        Me.userControlDataGridvwDepartment.FillAtStartup = False
        Me.userControlDataGridvwDepartment.TabIndex = 4
        Me.userControlDataGridvwDepartment.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwDepartment.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwDepartment.DataGrid
        '
        'vwDepartmentUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwDepartmentWorkWith"
        Me.Text = "Work With vwDepartment"
        AddHandler Me.Load, New EventHandler(AddressOf vwDepartmentUserControl_Load)
        Me.layoutManagerformvwDepartment.ResumeLayout(False)
        Me.layoutManagerformvwDepartment.PerformLayout()
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
