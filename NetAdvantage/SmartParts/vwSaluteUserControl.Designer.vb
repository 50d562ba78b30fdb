Namespace SmartParts
Partial Class vwSaluteUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strSalute As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSalute As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwSalute As vwSaluteUserDataGrid
    Private layoutManagerformvwSalute As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwSaluteUserControl))
        Me.layoutManagerformvwSalute = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwSalute.SuspendLayout()
        Me.layoutManagerformvwSalute.AutoSize = True
        Me.layoutManagerformvwSalute.Dock = DockStyle.Fill
        Me.layoutManagerformvwSalute.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwSalute.AutoScroll = False
        Me.layoutManagerformvwSalute.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwSalute.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwSalute.ColumnCount = 2
        Me.layoutManagerformvwSalute.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwSalute.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwSalute.RowCount = 2
        Me.layoutManagerformvwSalute.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwSalute.RowStyles.Add(New RowStyle)
        Me.label1strSalute = New Infragistics.Win.Misc.UltraLabel
        Me.textstrSalute = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwSalute = New vwSaluteUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSalute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSalute
        '
        Me.label1strSalute.Name = "label1strSalute"
        Me.label1strSalute.TabIndex = 1
        Me.label1strSalute.Tag = "labelstrSalute"
        Me.label1strSalute.AutoSize = True
        Me.label1strSalute.StyleSetName = "FieldUltraLabel"
        Me.label1strSalute.Text = "str Salute :"
        Me.label1strSalute.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSalute.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strSalute.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwSalute.Controls.Add(Me.label1strSalute, 0, 0)
        Me.layoutManagerformvwSalute.SetColumnSpan(Me.label1strSalute, 1)
        Me.layoutManagerformvwSalute.SetRowSpan(Me.label1strSalute, 1)
        Me.label1strSalute.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSalute.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSalute
        '
        Me.textstrSalute.Location = New System.Drawing.Point(0, 0)
        Me.textstrSalute.Name = "textstrSalute"
        Me.textstrSalute.Tag = "strSalute"
        Me.textstrSalute.TabIndex = 0
        Me.textstrSalute.Size = New System.Drawing.Size(366, 22)
        Me.textstrSalute.MaxLength = 50
        Me.layoutManagerformvwSalute.Controls.Add(Me.textstrSalute, 1, 0)
        Me.layoutManagerformvwSalute.SetColumnSpan(Me.textstrSalute, 1)
        Me.layoutManagerformvwSalute.SetRowSpan(Me.textstrSalute, 1)
        Me.textstrSalute.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSalute.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwSalute
        '
        Me.layoutManagerformvwSalute.Controls.Add(Me.userControlDataGridvwSalute, 0, 1)
        Me.layoutManagerformvwSalute.SetColumnSpan(Me.userControlDataGridvwSalute, 2)
        Me.layoutManagerformvwSalute.SetRowSpan(Me.userControlDataGridvwSalute, 1)
        Me.userControlDataGridvwSalute.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwSalute.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwSalute.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwSalute)
        '
        'userControlDataGridvwSalute
        '
        Me.userControlDataGridvwSalute.Name = "userControlDataGridvwSalute"
        Me.userControlDataGridvwSalute.Dock = DockStyle.Fill
        Me.userControlDataGridvwSalute.DockPadding.All = 5
        Me.userControlDataGridvwSalute.FillAtStartup = False
        Me.userControlDataGridvwSalute.TabIndex = 4
        Me.userControlDataGridvwSalute.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwSalute.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwSalute.DataGrid
        '
        'vwSaluteUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwSaluteWorkWith"
        Me.Text = "Work With vwSalute"
        AddHandler Me.Load, New EventHandler(AddressOf vwSaluteUserControl_Load)
        Me.layoutManagerformvwSalute.ResumeLayout(False)
        Me.layoutManagerformvwSalute.PerformLayout()
        CType(Me.textstrSalute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
