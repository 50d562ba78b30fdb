Namespace SmartParts

	Partial Class vwContactAttachmentUserControl
		Inherits System.Windows.Forms.UserControl

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

		Private layoutManagerformxAttachment As System.Windows.Forms.TableLayoutPanel
		Protected WithEvents label1intContactAttachmentID As Infragistics.Win.Misc.UltraLabel
		Protected WithEvents textintContactAttachmentID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
		Protected WithEvents userControlDataGridvwContactAttachment As vwContactAttachmentUserDataGrid
		
#Region " Windows Form Designer generated code "

		'UserControl overrides dispose to clean up the component list.
		Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwContactAttachmentUserControl))
            Me.layoutManagerformxAttachment = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformxAttachment.SuspendLayout()
            Me.layoutManagerformxAttachment.AutoSize = True
            Me.layoutManagerformxAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxAttachment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxAttachment.AutoScroll = False
            Me.layoutManagerformxAttachment.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxAttachment.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxAttachment.ColumnCount = 2
            Me.layoutManagerformxAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
            Me.layoutManagerformxAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
            Me.layoutManagerformxAttachment.RowCount = 2
            Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle)
            Me.label1intContactAttachmentID = New Infragistics.Win.Misc.UltraLabel
            Me.textintContactAttachmentID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.userControlDataGridvwContactAttachment = New vwContactAttachmentUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            CType(Me.textintContactAttachmentID, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'label1intContactAttachmentID
            '
            Me.label1intContactAttachmentID.Name = "label1intContactAttachmentID"
            Me.label1intContactAttachmentID.TabIndex = 1
            Me.label1intContactAttachmentID.Tag = "labelintContactAttachmentID"
            Me.label1intContactAttachmentID.AutoSize = True
            Me.label1intContactAttachmentID.StyleSetName = "FieldUltraLabel"
            Me.label1intContactAttachmentID.Text = "int Contact Attachment ID :"
            Me.label1intContactAttachmentID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            Me.label1intContactAttachmentID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.label1intContactAttachmentID.Appearance.ForeColor = System.Drawing.Color.Black
            Me.layoutManagerformxAttachment.Controls.Add(Me.label1intContactAttachmentID, 0, 0)
            Me.layoutManagerformxAttachment.SetColumnSpan(Me.label1intContactAttachmentID, 1)
            Me.layoutManagerformxAttachment.SetRowSpan(Me.label1intContactAttachmentID, 1)
            Me.label1intContactAttachmentID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
            Me.label1intContactAttachmentID.MinimumSize = New System.Drawing.Size(0, 0)
            '
            'textintContactAttachmentID
            '
            Me.textintContactAttachmentID.Location = New System.Drawing.Point(0, 0)
            Me.textintContactAttachmentID.Name = "textintContactAttachmentID"
            Me.textintContactAttachmentID.Tag = "intContactAttachmentID"
            Me.textintContactAttachmentID.TabIndex = 0
            Me.textintContactAttachmentID.Size = New System.Drawing.Size(51, 22)
            Me.textintContactAttachmentID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddHandler Me.textintContactAttachmentID.Enter, New System.EventHandler(AddressOf Me.numericEditor_Enter)
            Me.textintContactAttachmentID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            Me.textintContactAttachmentID.MaskInput = "{LOC}-nnnnn"
            Me.layoutManagerformxAttachment.Controls.Add(Me.textintContactAttachmentID, 1, 0)
            Me.layoutManagerformxAttachment.SetColumnSpan(Me.textintContactAttachmentID, 1)
            Me.layoutManagerformxAttachment.SetRowSpan(Me.textintContactAttachmentID, 1)
            Me.textintContactAttachmentID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
            Me.textintContactAttachmentID.MinimumSize = New System.Drawing.Size(51, 22)
            '
            'userControlDataGridvwContactAttachment
            '
            Me.layoutManagerformxAttachment.Controls.Add(Me.userControlDataGridvwContactAttachment, 0, 1)
            Me.layoutManagerformxAttachment.SetColumnSpan(Me.userControlDataGridvwContactAttachment, 2)
            Me.layoutManagerformxAttachment.SetRowSpan(Me.userControlDataGridvwContactAttachment, 1)
            Me.userControlDataGridvwContactAttachment.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridvwContactAttachment.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridvwContactAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            '
            'vwContactAttachmentUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxAttachment)
            Me.userControlDataGridvwContactAttachment.Name = "userControlDataGridvwContactAttachment"
            Me.userControlDataGridvwContactAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwContactAttachment.DockPadding.All = 5
            Me.userControlDataGridvwContactAttachment.FillAtStartup = False
            Me.userControlDataGridvwContactAttachment.TabIndex = 6
            Me.userControlDataGridvwContactAttachment.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwContactAttachment.Size = New System.Drawing.Size(645, 350)
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwContactAttachment.DataGrid
            '
            'vwContactAttachmentUserControl
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xContactAttachmentWorkWith"
            Me.Text = "Work With xContactAttachment"
            AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwContactAttachmentUserControl_Load)
            Me.layoutManagerformxAttachment.ResumeLayout(False)
            Me.layoutManagerformxAttachment.PerformLayout()
            CType(Me.textintContactAttachmentID, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

	End Class
	
End Namespace
