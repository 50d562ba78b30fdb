Namespace SmartParts
Partial Class vwPostcodesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strPostcodeNumber As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrPostcodeNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwPostcodes As vwPostcodesUserDataGrid
    Private layoutManagerformvwPostcodes As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwPostcodesUserControl))
        Me.layoutManagerformvwPostcodes = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwPostcodes.SuspendLayout()
        Me.layoutManagerformvwPostcodes.AutoSize = True
        Me.layoutManagerformvwPostcodes.Dock = DockStyle.Fill
        Me.layoutManagerformvwPostcodes.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwPostcodes.AutoScroll = False
        Me.layoutManagerformvwPostcodes.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwPostcodes.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwPostcodes.ColumnCount = 2
        Me.layoutManagerformvwPostcodes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwPostcodes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwPostcodes.RowCount = 2
        Me.layoutManagerformvwPostcodes.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwPostcodes.RowStyles.Add(New RowStyle)
        Me.label1strPostcodeNumber = New Infragistics.Win.Misc.UltraLabel
        Me.textstrPostcodeNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwPostcodes = New vwPostcodesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrPostcodeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strPostcodeNumber
        '
        Me.label1strPostcodeNumber.Name = "label1strPostcodeNumber"
        Me.label1strPostcodeNumber.TabIndex = 1
        Me.label1strPostcodeNumber.Tag = "labelstrPostcodeNumber"
        Me.label1strPostcodeNumber.AutoSize = True
        Me.label1strPostcodeNumber.StyleSetName = "FieldUltraLabel"
        Me.label1strPostcodeNumber.Text = "str Postcode Number :"
        Me.label1strPostcodeNumber.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strPostcodeNumber.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strPostcodeNumber.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwPostcodes.Controls.Add(Me.label1strPostcodeNumber, 0, 0)
        Me.layoutManagerformvwPostcodes.SetColumnSpan(Me.label1strPostcodeNumber, 1)
        Me.layoutManagerformvwPostcodes.SetRowSpan(Me.label1strPostcodeNumber, 1)
        Me.label1strPostcodeNumber.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strPostcodeNumber.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrPostcodeNumber
        '
        Me.textstrPostcodeNumber.Location = New System.Drawing.Point(0, 0)
        Me.textstrPostcodeNumber.Name = "textstrPostcodeNumber"
        Me.textstrPostcodeNumber.Tag = "strPostcodeNumber"
        Me.textstrPostcodeNumber.TabIndex = 0
        Me.textstrPostcodeNumber.Size = New System.Drawing.Size(366, 22)
        Me.textstrPostcodeNumber.MaxLength = 50
        Me.layoutManagerformvwPostcodes.Controls.Add(Me.textstrPostcodeNumber, 1, 0)
        Me.layoutManagerformvwPostcodes.SetColumnSpan(Me.textstrPostcodeNumber, 1)
        Me.layoutManagerformvwPostcodes.SetRowSpan(Me.textstrPostcodeNumber, 1)
        Me.textstrPostcodeNumber.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrPostcodeNumber.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwPostcodes
        '
        Me.layoutManagerformvwPostcodes.Controls.Add(Me.userControlDataGridvwPostcodes, 0, 1)
        Me.layoutManagerformvwPostcodes.SetColumnSpan(Me.userControlDataGridvwPostcodes, 2)
        Me.layoutManagerformvwPostcodes.SetRowSpan(Me.userControlDataGridvwPostcodes, 1)
        Me.userControlDataGridvwPostcodes.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwPostcodes.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwPostcodes.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwPostcodes)
        '
        'userControlDataGridvwPostcodes
        '
        Me.userControlDataGridvwPostcodes.Name = "userControlDataGridvwPostcodes"
        Me.userControlDataGridvwPostcodes.Dock = DockStyle.Fill
        Me.userControlDataGridvwPostcodes.DockPadding.All = 5
        Me.userControlDataGridvwPostcodes.FillAtStartup = False
        Me.userControlDataGridvwPostcodes.TabIndex = 4
        Me.userControlDataGridvwPostcodes.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwPostcodes.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwPostcodes.DataGrid
        '
        'vwPostcodesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwPostcodesWorkWith"
        Me.Text = "Work With vwPostcodes"
        AddHandler Me.Load, New EventHandler(AddressOf vwPostcodesUserControl_Load)
        Me.layoutManagerformvwPostcodes.ResumeLayout(False)
        Me.layoutManagerformvwPostcodes.PerformLayout()
        CType(Me.textstrPostcodeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
