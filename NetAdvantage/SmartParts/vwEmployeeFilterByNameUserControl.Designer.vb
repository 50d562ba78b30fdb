Namespace SmartParts
Partial Class vwEmployeeFilterByNameUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strFirstName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strLastName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwEmployeeFilterByName As vwEmployeeFilterByNameUserDataGrid
    Private layoutManagerformvwEmployeeFilterByName As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwEmployeeFilterByNameUserControl))
        Me.layoutManagerformvwEmployeeFilterByName = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwEmployeeFilterByName.SuspendLayout()
        Me.layoutManagerformvwEmployeeFilterByName.AutoSize = True
        Me.layoutManagerformvwEmployeeFilterByName.Dock = DockStyle.Fill
        Me.layoutManagerformvwEmployeeFilterByName.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwEmployeeFilterByName.AutoScroll = False
        Me.layoutManagerformvwEmployeeFilterByName.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwEmployeeFilterByName.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwEmployeeFilterByName.ColumnCount = 2
        Me.layoutManagerformvwEmployeeFilterByName.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwEmployeeFilterByName.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwEmployeeFilterByName.RowCount = 3
        Me.layoutManagerformvwEmployeeFilterByName.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwEmployeeFilterByName.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwEmployeeFilterByName.RowStyles.Add(New RowStyle)
        Me.label1strFirstName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strLastName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwEmployeeFilterByName = New vwEmployeeFilterByNameUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strFirstName
        '
        Me.label1strFirstName.Name = "label1strFirstName"
        Me.label1strFirstName.TabIndex = 1
        Me.label1strFirstName.Tag = "labelstrFirstName"
        Me.label1strFirstName.AutoSize = True
        Me.label1strFirstName.StyleSetName = "FieldUltraLabel"
        Me.label1strFirstName.Text = "str First Name :"
        Me.label1strFirstName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strFirstName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strFirstName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwEmployeeFilterByName.Controls.Add(Me.label1strFirstName, 0, 0)
        Me.layoutManagerformvwEmployeeFilterByName.SetColumnSpan(Me.label1strFirstName, 1)
        Me.layoutManagerformvwEmployeeFilterByName.SetRowSpan(Me.label1strFirstName, 1)
        Me.label1strFirstName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strFirstName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrFirstName
        '
        Me.textstrFirstName.Location = New System.Drawing.Point(0, 0)
        Me.textstrFirstName.Name = "textstrFirstName"
        Me.textstrFirstName.Tag = "strFirstName"
        Me.textstrFirstName.TabIndex = 0
        Me.textstrFirstName.Size = New System.Drawing.Size(366, 22)
        Me.textstrFirstName.MaxLength = 50
        Me.layoutManagerformvwEmployeeFilterByName.Controls.Add(Me.textstrFirstName, 1, 0)
        Me.layoutManagerformvwEmployeeFilterByName.SetColumnSpan(Me.textstrFirstName, 1)
        Me.layoutManagerformvwEmployeeFilterByName.SetRowSpan(Me.textstrFirstName, 1)
        Me.textstrFirstName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrFirstName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strLastName
        '
        Me.label1strLastName.Name = "label1strLastName"
        Me.label1strLastName.TabIndex = 3
        Me.label1strLastName.Tag = "labelstrLastName"
        Me.label1strLastName.AutoSize = True
        Me.label1strLastName.StyleSetName = "FieldUltraLabel"
        Me.label1strLastName.Text = "str Last Name :"
        Me.label1strLastName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strLastName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strLastName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwEmployeeFilterByName.Controls.Add(Me.label1strLastName, 0, 1)
        Me.layoutManagerformvwEmployeeFilterByName.SetColumnSpan(Me.label1strLastName, 1)
        Me.layoutManagerformvwEmployeeFilterByName.SetRowSpan(Me.label1strLastName, 1)
        Me.label1strLastName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strLastName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrLastName
        '
        Me.textstrLastName.Location = New System.Drawing.Point(0, 0)
        Me.textstrLastName.Name = "textstrLastName"
        Me.textstrLastName.Tag = "strLastName"
        Me.textstrLastName.TabIndex = 2
        Me.textstrLastName.Size = New System.Drawing.Size(366, 22)
        Me.textstrLastName.MaxLength = 50
        Me.layoutManagerformvwEmployeeFilterByName.Controls.Add(Me.textstrLastName, 1, 1)
        Me.layoutManagerformvwEmployeeFilterByName.SetColumnSpan(Me.textstrLastName, 1)
        Me.layoutManagerformvwEmployeeFilterByName.SetRowSpan(Me.textstrLastName, 1)
        Me.textstrLastName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrLastName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwEmployeeFilterByName
        '
        Me.layoutManagerformvwEmployeeFilterByName.Controls.Add(Me.userControlDataGridvwEmployeeFilterByName, 0, 2)
        Me.layoutManagerformvwEmployeeFilterByName.SetColumnSpan(Me.userControlDataGridvwEmployeeFilterByName, 2)
        Me.layoutManagerformvwEmployeeFilterByName.SetRowSpan(Me.userControlDataGridvwEmployeeFilterByName, 1)
        Me.userControlDataGridvwEmployeeFilterByName.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwEmployeeFilterByName.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwEmployeeFilterByName.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwEmployeeFilterByName)
        '
        'userControlDataGridvwEmployeeFilterByName
        '
        Me.userControlDataGridvwEmployeeFilterByName.Name = "userControlDataGridvwEmployeeFilterByName"
        Me.userControlDataGridvwEmployeeFilterByName.Dock = DockStyle.Fill
        Me.userControlDataGridvwEmployeeFilterByName.DockPadding.All = 5
        Me.userControlDataGridvwEmployeeFilterByName.FillAtStartup = False
        Me.userControlDataGridvwEmployeeFilterByName.TabIndex = 6
        Me.userControlDataGridvwEmployeeFilterByName.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwEmployeeFilterByName.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwEmployeeFilterByName.DataGrid
        '
        'vwEmployeeFilterByNameUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwEmployeeFilterByNameWorkWith"
        Me.Text = "Work With vwEmployeeFilterByName"
        AddHandler Me.Load, New EventHandler(AddressOf vwEmployeeFilterByNameUserControl_Load)
        Me.layoutManagerformvwEmployeeFilterByName.ResumeLayout(False)
        Me.layoutManagerformvwEmployeeFilterByName.PerformLayout()
        CType(Me.textstrFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrLastName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
