Namespace SmartParts
Partial Class vwCommsContactsUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents userControlDataGridvwCommsContacts As vwCommsContactsUserDataGrid
    Private layoutManagerformvwCommsContacts As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCommsContactsUserControl))
        Me.layoutManagerformvwCommsContacts = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwCommsContacts.SuspendLayout()
        Me.layoutManagerformvwCommsContacts.AutoSize = True
        Me.layoutManagerformvwCommsContacts.Dock = DockStyle.Fill
        Me.layoutManagerformvwCommsContacts.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwCommsContacts.AutoScroll = False
        Me.layoutManagerformvwCommsContacts.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwCommsContacts.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwCommsContacts.ColumnCount = 2
        Me.layoutManagerformvwCommsContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCommsContacts.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCommsContacts.RowCount = 1
        Me.layoutManagerformvwCommsContacts.RowStyles.Add(New RowStyle)
        Me.userControlDataGridvwCommsContacts = New vwCommsContactsUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.SuspendLayout()
        '
        'userControlDataGridvwCommsContacts
        '
        Me.layoutManagerformvwCommsContacts.Controls.Add(Me.userControlDataGridvwCommsContacts, 0, 0)
        Me.layoutManagerformvwCommsContacts.SetColumnSpan(Me.userControlDataGridvwCommsContacts, 2)
        Me.layoutManagerformvwCommsContacts.SetRowSpan(Me.userControlDataGridvwCommsContacts, 1)
        Me.userControlDataGridvwCommsContacts.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCommsContacts.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCommsContacts.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwCommsContacts)
        '
        'userControlDataGridvwCommsContacts
        '
        Me.userControlDataGridvwCommsContacts.Name = "userControlDataGridvwCommsContacts"
        Me.userControlDataGridvwCommsContacts.Dock = DockStyle.Fill
        Me.userControlDataGridvwCommsContacts.DockPadding.All = 5
        Me.userControlDataGridvwCommsContacts.FillAtStartup = False
        Me.userControlDataGridvwCommsContacts.TabIndex = 2
        Me.userControlDataGridvwCommsContacts.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCommsContacts.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCommsContacts.DataGrid
        '
        'vwCommsContactsUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwCommsContactsWorkWith"
        Me.Text = "Work With vwCommsContacts"
        AddHandler Me.Load, New EventHandler(AddressOf vwCommsContactsUserControl_Load)
        Me.layoutManagerformvwCommsContacts.ResumeLayout(False)
        Me.layoutManagerformvwCommsContacts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
