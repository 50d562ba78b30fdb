Namespace SmartParts
Partial Class vwSuburbsUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strSuburb As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSuburb As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwSuburbs As vwSuburbsUserDataGrid
    Private layoutManagerformvwSuburbs As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwSuburbsUserControl))
        Me.layoutManagerformvwSuburbs = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwSuburbs.SuspendLayout()
        Me.layoutManagerformvwSuburbs.AutoSize = True
        Me.layoutManagerformvwSuburbs.Dock = DockStyle.Fill
        Me.layoutManagerformvwSuburbs.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwSuburbs.AutoScroll = False
        Me.layoutManagerformvwSuburbs.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwSuburbs.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwSuburbs.ColumnCount = 2
        Me.layoutManagerformvwSuburbs.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwSuburbs.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwSuburbs.RowCount = 2
        Me.layoutManagerformvwSuburbs.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwSuburbs.RowStyles.Add(New RowStyle)
        Me.label1strSuburb = New Infragistics.Win.Misc.UltraLabel
        Me.textstrSuburb = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwSuburbs = New vwSuburbsUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSuburb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSuburb
        '
        Me.label1strSuburb.Name = "label1strSuburb"
        Me.label1strSuburb.TabIndex = 1
        Me.label1strSuburb.Tag = "labelstrSuburb"
        Me.label1strSuburb.AutoSize = True
        Me.label1strSuburb.StyleSetName = "FieldUltraLabel"
        Me.label1strSuburb.Text = "str Suburb :"
        Me.label1strSuburb.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSuburb.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strSuburb.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwSuburbs.Controls.Add(Me.label1strSuburb, 0, 0)
        Me.layoutManagerformvwSuburbs.SetColumnSpan(Me.label1strSuburb, 1)
        Me.layoutManagerformvwSuburbs.SetRowSpan(Me.label1strSuburb, 1)
        Me.label1strSuburb.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSuburb.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSuburb
        '
        Me.textstrSuburb.Location = New System.Drawing.Point(0, 0)
        Me.textstrSuburb.Name = "textstrSuburb"
        Me.textstrSuburb.Tag = "strSuburb"
        Me.textstrSuburb.TabIndex = 0
        Me.textstrSuburb.Size = New System.Drawing.Size(366, 22)
        Me.textstrSuburb.MaxLength = 50
        Me.layoutManagerformvwSuburbs.Controls.Add(Me.textstrSuburb, 1, 0)
        Me.layoutManagerformvwSuburbs.SetColumnSpan(Me.textstrSuburb, 1)
        Me.layoutManagerformvwSuburbs.SetRowSpan(Me.textstrSuburb, 1)
        Me.textstrSuburb.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSuburb.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwSuburbs
        '
        Me.layoutManagerformvwSuburbs.Controls.Add(Me.userControlDataGridvwSuburbs, 0, 1)
        Me.layoutManagerformvwSuburbs.SetColumnSpan(Me.userControlDataGridvwSuburbs, 2)
        Me.layoutManagerformvwSuburbs.SetRowSpan(Me.userControlDataGridvwSuburbs, 1)
        Me.userControlDataGridvwSuburbs.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwSuburbs.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwSuburbs.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwSuburbs)
        '
        'userControlDataGridvwSuburbs
        '
        Me.userControlDataGridvwSuburbs.Name = "userControlDataGridvwSuburbs"
        Me.userControlDataGridvwSuburbs.Dock = DockStyle.Fill
        Me.userControlDataGridvwSuburbs.DockPadding.All = 5
        Me.userControlDataGridvwSuburbs.FillAtStartup = False
        Me.userControlDataGridvwSuburbs.TabIndex = 4
        Me.userControlDataGridvwSuburbs.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwSuburbs.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwSuburbs.DataGrid
        '
        'vwSuburbsUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwSuburbsWorkWith"
        Me.Text = "Work With vwSuburbs"
        AddHandler Me.Load, New EventHandler(AddressOf vwSuburbsUserControl_Load)
        Me.layoutManagerformvwSuburbs.ResumeLayout(False)
        Me.layoutManagerformvwSuburbs.PerformLayout()
        CType(Me.textstrSuburb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
