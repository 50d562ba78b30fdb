Namespace SmartParts
Partial Class vwAssetAttachmentUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intAssetID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwAssetAttachment As vwAssetAttachmentUserDataGrid
    Private layoutManagerformvwAssetAttachment As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAssetAttachmentUserControl))
        Me.layoutManagerformvwAssetAttachment = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwAssetAttachment.SuspendLayout()
        Me.layoutManagerformvwAssetAttachment.AutoSize = True
        Me.layoutManagerformvwAssetAttachment.Dock = DockStyle.Fill
        Me.layoutManagerformvwAssetAttachment.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwAssetAttachment.AutoScroll = False
        Me.layoutManagerformvwAssetAttachment.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwAssetAttachment.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwAssetAttachment.ColumnCount = 2
        Me.layoutManagerformvwAssetAttachment.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwAssetAttachment.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwAssetAttachment.RowCount = 2
        Me.layoutManagerformvwAssetAttachment.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwAssetAttachment.RowStyles.Add(New RowStyle)
        Me.label1intAssetID = New Infragistics.Win.Misc.UltraLabel
        Me.textintAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwAssetAttachment = New vwAssetAttachmentUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intAssetID
        '
        Me.label1intAssetID.Name = "label1intAssetID"
        Me.label1intAssetID.TabIndex = 1
        Me.label1intAssetID.Tag = "labelintAssetID"
        Me.label1intAssetID.AutoSize = True
        Me.label1intAssetID.StyleSetName = "FieldUltraLabel"
        Me.label1intAssetID.Text = "int Asset ID :"
        Me.label1intAssetID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intAssetID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intAssetID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwAssetAttachment.Controls.Add(Me.label1intAssetID, 0, 0)
        Me.layoutManagerformvwAssetAttachment.SetColumnSpan(Me.label1intAssetID, 1)
        Me.layoutManagerformvwAssetAttachment.SetRowSpan(Me.label1intAssetID, 1)
        Me.label1intAssetID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intAssetID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintAssetID
        '
        Me.textintAssetID.Location = New System.Drawing.Point(0, 0)
        Me.textintAssetID.Name = "textintAssetID"
        Me.textintAssetID.Tag = "intAssetID"
        Me.textintAssetID.TabIndex = 0
        Me.textintAssetID.Size = New System.Drawing.Size(51, 22)
        Me.textintAssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintAssetID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintAssetID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformvwAssetAttachment.Controls.Add(Me.textintAssetID, 1, 0)
        Me.layoutManagerformvwAssetAttachment.SetColumnSpan(Me.textintAssetID, 1)
        Me.layoutManagerformvwAssetAttachment.SetRowSpan(Me.textintAssetID, 1)
        Me.textintAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintAssetID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwAssetAttachment
        '
        Me.layoutManagerformvwAssetAttachment.Controls.Add(Me.userControlDataGridvwAssetAttachment, 0, 1)
        Me.layoutManagerformvwAssetAttachment.SetColumnSpan(Me.userControlDataGridvwAssetAttachment, 2)
        Me.layoutManagerformvwAssetAttachment.SetRowSpan(Me.userControlDataGridvwAssetAttachment, 1)
        Me.userControlDataGridvwAssetAttachment.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwAssetAttachment.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwAssetAttachment.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwAssetAttachment)
        '
        'userControlDataGridvwAssetAttachment
        '
        Me.userControlDataGridvwAssetAttachment.Name = "userControlDataGridvwAssetAttachment"
        Me.userControlDataGridvwAssetAttachment.Dock = DockStyle.Fill
        Me.userControlDataGridvwAssetAttachment.DockPadding.All = 5
        Me.userControlDataGridvwAssetAttachment.FillAtStartup = False
        Me.userControlDataGridvwAssetAttachment.TabIndex = 4
        Me.userControlDataGridvwAssetAttachment.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAssetAttachment.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAssetAttachment.DataGrid
        '
        'vwAssetAttachmentUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwAssetAttachmentWorkWith"
        Me.Text = "Work With vwAssetAttachment"
        AddHandler Me.Load, New EventHandler(AddressOf vwAssetAttachmentUserControl_Load)
        Me.layoutManagerformvwAssetAttachment.ResumeLayout(False)
        Me.layoutManagerformvwAssetAttachment.PerformLayout()
        CType(Me.textintAssetID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
