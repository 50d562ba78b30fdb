Namespace SmartParts
Partial Class vwContactsCheckCodeUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwContactsCheckCode As vwContactsCheckCodeUserDataGrid
    Private layoutManagerformvwContactsCheckCode As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwContactsCheckCodeUserControl))
        Me.layoutManagerformvwContactsCheckCode = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwContactsCheckCode.SuspendLayout()
        Me.layoutManagerformvwContactsCheckCode.AutoSize = True
        Me.layoutManagerformvwContactsCheckCode.Dock = DockStyle.Fill
        Me.layoutManagerformvwContactsCheckCode.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwContactsCheckCode.AutoScroll = False
        Me.layoutManagerformvwContactsCheckCode.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwContactsCheckCode.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwContactsCheckCode.ColumnCount = 2
        Me.layoutManagerformvwContactsCheckCode.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContactsCheckCode.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContactsCheckCode.RowCount = 2
        Me.layoutManagerformvwContactsCheckCode.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContactsCheckCode.RowStyles.Add(New RowStyle)
        Me.label1strCode = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwContactsCheckCode = New vwContactsCheckCodeUserDataGrid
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
        Me.layoutManagerformvwContactsCheckCode.Controls.Add(Me.label1strCode, 0, 0)
        Me.layoutManagerformvwContactsCheckCode.SetColumnSpan(Me.label1strCode, 1)
        Me.layoutManagerformvwContactsCheckCode.SetRowSpan(Me.label1strCode, 1)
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
        Me.layoutManagerformvwContactsCheckCode.Controls.Add(Me.textstrCode, 1, 0)
        Me.layoutManagerformvwContactsCheckCode.SetColumnSpan(Me.textstrCode, 1)
        Me.layoutManagerformvwContactsCheckCode.SetRowSpan(Me.textstrCode, 1)
        Me.textstrCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwContactsCheckCode
        '
        Me.layoutManagerformvwContactsCheckCode.Controls.Add(Me.userControlDataGridvwContactsCheckCode, 0, 1)
        Me.layoutManagerformvwContactsCheckCode.SetColumnSpan(Me.userControlDataGridvwContactsCheckCode, 2)
        Me.layoutManagerformvwContactsCheckCode.SetRowSpan(Me.userControlDataGridvwContactsCheckCode, 1)
        Me.userControlDataGridvwContactsCheckCode.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwContactsCheckCode.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwContactsCheckCode.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwContactsCheckCode)
        '
        'userControlDataGridvwContactsCheckCode
        '
        Me.userControlDataGridvwContactsCheckCode.Name = "userControlDataGridvwContactsCheckCode"
        Me.userControlDataGridvwContactsCheckCode.Dock = DockStyle.Fill
        Me.userControlDataGridvwContactsCheckCode.DockPadding.All = 5
        Me.userControlDataGridvwContactsCheckCode.FillAtStartup = False
        Me.userControlDataGridvwContactsCheckCode.TabIndex = 4
        Me.userControlDataGridvwContactsCheckCode.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwContactsCheckCode.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwContactsCheckCode.DataGrid
        '
        'vwContactsCheckCodeUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwContactsCheckCodeWorkWith"
        Me.Text = "Work With vwContactsCheckCode"
        AddHandler Me.Load, New EventHandler(AddressOf vwContactsCheckCodeUserControl_Load)
        Me.layoutManagerformvwContactsCheckCode.ResumeLayout(False)
        Me.layoutManagerformvwContactsCheckCode.PerformLayout()
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
