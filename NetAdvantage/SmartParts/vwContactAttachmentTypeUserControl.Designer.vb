Namespace SmartParts
Partial Class vwContactAttachmentTypeUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strAttachmentTypeDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAttachmentTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwContactAttachmentType As vwContactAttachmentTypeUserDataGrid
    Private layoutManagerformvwContactAttachmentType As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwContactAttachmentTypeUserControl))
        Me.layoutManagerformvwContactAttachmentType = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwContactAttachmentType.SuspendLayout()
        Me.layoutManagerformvwContactAttachmentType.AutoSize = True
        Me.layoutManagerformvwContactAttachmentType.Dock = DockStyle.Fill
        Me.layoutManagerformvwContactAttachmentType.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwContactAttachmentType.AutoScroll = False
        Me.layoutManagerformvwContactAttachmentType.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwContactAttachmentType.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwContactAttachmentType.ColumnCount = 2
        Me.layoutManagerformvwContactAttachmentType.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContactAttachmentType.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwContactAttachmentType.RowCount = 2
        Me.layoutManagerformvwContactAttachmentType.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwContactAttachmentType.RowStyles.Add(New RowStyle)
        Me.label1strAttachmentTypeDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrAttachmentTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwContactAttachmentType = New vwContactAttachmentTypeUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrAttachmentTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strAttachmentTypeDescription
        '
        Me.label1strAttachmentTypeDescription.Name = "label1strAttachmentTypeDescription"
        Me.label1strAttachmentTypeDescription.TabIndex = 1
        Me.label1strAttachmentTypeDescription.Tag = "labelstrAttachmentTypeDescription"
        Me.label1strAttachmentTypeDescription.AutoSize = True
        Me.label1strAttachmentTypeDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strAttachmentTypeDescription.Text = "str Attachment Type Description :"
        Me.label1strAttachmentTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strAttachmentTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strAttachmentTypeDescription.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwContactAttachmentType.Controls.Add(Me.label1strAttachmentTypeDescription, 0, 0)
        Me.layoutManagerformvwContactAttachmentType.SetColumnSpan(Me.label1strAttachmentTypeDescription, 1)
        Me.layoutManagerformvwContactAttachmentType.SetRowSpan(Me.label1strAttachmentTypeDescription, 1)
        Me.label1strAttachmentTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strAttachmentTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrAttachmentTypeDescription
        '
        Me.textstrAttachmentTypeDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrAttachmentTypeDescription.Name = "textstrAttachmentTypeDescription"
        Me.textstrAttachmentTypeDescription.Tag = "strAttachmentTypeDescription"
        Me.textstrAttachmentTypeDescription.TabIndex = 0
        Me.textstrAttachmentTypeDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrAttachmentTypeDescription.MaxLength = 50
        Me.layoutManagerformvwContactAttachmentType.Controls.Add(Me.textstrAttachmentTypeDescription, 1, 0)
        Me.layoutManagerformvwContactAttachmentType.SetColumnSpan(Me.textstrAttachmentTypeDescription, 1)
        Me.layoutManagerformvwContactAttachmentType.SetRowSpan(Me.textstrAttachmentTypeDescription, 1)
        Me.textstrAttachmentTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAttachmentTypeDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwContactAttachmentType
        '
        Me.layoutManagerformvwContactAttachmentType.Controls.Add(Me.userControlDataGridvwContactAttachmentType, 0, 1)
        Me.layoutManagerformvwContactAttachmentType.SetColumnSpan(Me.userControlDataGridvwContactAttachmentType, 2)
        Me.layoutManagerformvwContactAttachmentType.SetRowSpan(Me.userControlDataGridvwContactAttachmentType, 1)
        Me.userControlDataGridvwContactAttachmentType.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwContactAttachmentType.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwContactAttachmentType.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwContactAttachmentType)
        '
        'userControlDataGridvwContactAttachmentType
        '
        Me.userControlDataGridvwContactAttachmentType.Name = "userControlDataGridvwContactAttachmentType"
        Me.userControlDataGridvwContactAttachmentType.Dock = DockStyle.Fill
        Me.userControlDataGridvwContactAttachmentType.DockPadding.All = 5
        Me.userControlDataGridvwContactAttachmentType.FillAtStartup = False
        Me.userControlDataGridvwContactAttachmentType.TabIndex = 4
        Me.userControlDataGridvwContactAttachmentType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwContactAttachmentType.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwContactAttachmentType.DataGrid
        '
        'vwContactAttachmentTypeUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwContactAttachmentTypeWorkWith"
        Me.Text = "Work With vwContactAttachmentType"
        AddHandler Me.Load, New EventHandler(AddressOf vwContactAttachmentTypeUserControl_Load)
        Me.layoutManagerformvwContactAttachmentType.ResumeLayout(False)
        Me.layoutManagerformvwContactAttachmentType.PerformLayout()
        CType(Me.textstrAttachmentTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
