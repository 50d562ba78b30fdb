Namespace SmartParts
Partial Class vwStatusUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strStatus As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrStatus As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwStatus As vwStatusUserDataGrid
    Private layoutManagerformvwStatus As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwStatusUserControl))
        Me.layoutManagerformvwStatus = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwStatus.SuspendLayout()
        Me.layoutManagerformvwStatus.AutoSize = True
        Me.layoutManagerformvwStatus.Dock = DockStyle.Fill
        Me.layoutManagerformvwStatus.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwStatus.AutoScroll = False
        Me.layoutManagerformvwStatus.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwStatus.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwStatus.ColumnCount = 2
        Me.layoutManagerformvwStatus.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwStatus.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwStatus.RowCount = 2
        Me.layoutManagerformvwStatus.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwStatus.RowStyles.Add(New RowStyle)
        Me.label1strStatus = New Infragistics.Win.Misc.UltraLabel
        Me.textstrStatus = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwStatus = New vwStatusUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strStatus
        '
        Me.label1strStatus.Name = "label1strStatus"
        Me.label1strStatus.TabIndex = 1
        Me.label1strStatus.Tag = "labelstrStatus"
        Me.label1strStatus.AutoSize = True
        Me.label1strStatus.StyleSetName = "FieldUltraLabel"
        Me.label1strStatus.Text = "str Status :"
        Me.label1strStatus.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strStatus.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strStatus.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwStatus.Controls.Add(Me.label1strStatus, 0, 0)
        Me.layoutManagerformvwStatus.SetColumnSpan(Me.label1strStatus, 1)
        Me.layoutManagerformvwStatus.SetRowSpan(Me.label1strStatus, 1)
        Me.label1strStatus.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strStatus.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrStatus
        '
        Me.textstrStatus.Location = New System.Drawing.Point(0, 0)
        Me.textstrStatus.Name = "textstrStatus"
        Me.textstrStatus.Tag = "strStatus"
        Me.textstrStatus.TabIndex = 0
        Me.textstrStatus.Size = New System.Drawing.Size(366, 22)
        Me.textstrStatus.MaxLength = 50
        Me.layoutManagerformvwStatus.Controls.Add(Me.textstrStatus, 1, 0)
        Me.layoutManagerformvwStatus.SetColumnSpan(Me.textstrStatus, 1)
        Me.layoutManagerformvwStatus.SetRowSpan(Me.textstrStatus, 1)
        Me.textstrStatus.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrStatus.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwStatus
        '
        Me.layoutManagerformvwStatus.Controls.Add(Me.userControlDataGridvwStatus, 0, 1)
        Me.layoutManagerformvwStatus.SetColumnSpan(Me.userControlDataGridvwStatus, 2)
        Me.layoutManagerformvwStatus.SetRowSpan(Me.userControlDataGridvwStatus, 1)
        Me.userControlDataGridvwStatus.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwStatus.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwStatus.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwStatus)
        '
        'userControlDataGridvwStatus
        '
        Me.userControlDataGridvwStatus.Name = "userControlDataGridvwStatus"
        Me.userControlDataGridvwStatus.Dock = DockStyle.Fill
        Me.userControlDataGridvwStatus.DockPadding.All = 5
        Me.userControlDataGridvwStatus.FillAtStartup = False
        Me.userControlDataGridvwStatus.TabIndex = 4
        Me.userControlDataGridvwStatus.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwStatus.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwStatus.DataGrid
        '
        'vwStatusUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwStatusWorkWith"
        Me.Text = "Work With vwStatus"
        AddHandler Me.Load, New EventHandler(AddressOf vwStatusUserControl_Load)
        Me.layoutManagerformvwStatus.ResumeLayout(False)
        Me.layoutManagerformvwStatus.PerformLayout()
        CType(Me.textstrStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
