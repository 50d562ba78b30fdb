Option Explicit On
Option Strict On
Namespace SmartParts
    Partial Class sAttachmentUserControl
        Inherits System.Windows.Forms.UserControl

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
        <System.Diagnostics.DebuggerStepThrough()> _
            Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As New System.Resources.ResourceManager(GetType(sAttachmentUserControl))
            Me.layoutManagerformxAttachment = New System.Windows.Forms.TableLayoutPanel
            Me.layoutManagerformxAttachment.SuspendLayout()
            Me.layoutManagerformxAttachment.AutoSize = True
            Me.layoutManagerformxAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.layoutManagerformxAttachment.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.layoutManagerformxAttachment.AutoScroll = False
            Me.layoutManagerformxAttachment.Location = New System.Drawing.Point(0, 0)
            Me.layoutManagerformxAttachment.Size = New System.Drawing.Size(0, 0)
            Me.layoutManagerformxAttachment.ColumnCount = 2
            Me.layoutManagerformxAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxAttachment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.layoutManagerformxAttachment.RowCount = 1
            Me.layoutManagerformxAttachment.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.userControlDataGridsAttachment = New NetAdvantage.SmartParts.sAttachmentUserDataGrid
            Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
            Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
            Me.SuspendLayout()
            '
            'layoutManagerformxAttachment
            '
            Me.layoutManagerformxAttachment.Controls.Add(Me.userControlDataGridsAttachment, 0, 0)
            Me.layoutManagerformxAttachment.SetColumnSpan(Me.userControlDataGridsAttachment, 2)
            Me.layoutManagerformxAttachment.SetRowSpan(Me.userControlDataGridsAttachment, 1)
            '
            'userControlDataGridsAttachment
            '
            Me.userControlDataGridsAttachment.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
            Me.userControlDataGridsAttachment.MinimumSize = New System.Drawing.Size(100, 100)
            Me.userControlDataGridsAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            '
            'sAttachmentUserControl
            '
            Me.Controls.Add(Me.layoutManagerformxAttachment)
            '
            'userControlDataGridsAttachment
            '
            Me.userControlDataGridsAttachment.Name = "userControlDataGridsAttachment"
            Me.userControlDataGridsAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridsAttachment.DockPadding.All = 5
            Me.userControlDataGridsAttachment.FillAtStartup = False
            Me.userControlDataGridsAttachment.TabIndex = 6
            Me.userControlDataGridsAttachment.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridsAttachment.Size = New System.Drawing.Size(645, 350)
            '
            'ultraGridPrintDocument1
            '
            Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsAttachment.DataGrid
            '
            'sAttachmentUserControl
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.DockPadding.All = 5
            Me.Name = "xContactAttachmentWorkWith"
            Me.Text = "Work With xContactAttachment"
            AddHandler Me.Load, AddressOf Me.sAttachmentUserControl_Load
            Me.layoutManagerformxAttachment.ResumeLayout(False)
            Me.layoutManagerformxAttachment.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

        Private layoutManagerformxAttachment As System.Windows.Forms.TableLayoutPanel

        Protected WithEvents userControlDataGridsAttachment As NetAdvantage.SmartParts.sAttachmentUserDataGrid

        Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument

        Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    End Class
End Namespace
