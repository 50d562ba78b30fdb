Namespace SmartParts
Partial Class vwLicensesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strKey As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strValue As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrValue As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwLicenses As vwLicensesUserDataGrid
    Private layoutManagerformvwLicenses As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwLicensesUserControl))
        Me.layoutManagerformvwLicenses = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwLicenses.SuspendLayout()
        Me.layoutManagerformvwLicenses.AutoSize = True
        Me.layoutManagerformvwLicenses.Dock = DockStyle.Fill
        Me.layoutManagerformvwLicenses.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwLicenses.AutoScroll = False
        Me.layoutManagerformvwLicenses.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwLicenses.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwLicenses.ColumnCount = 2
        Me.layoutManagerformvwLicenses.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwLicenses.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwLicenses.RowCount = 3
        Me.layoutManagerformvwLicenses.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwLicenses.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwLicenses.RowStyles.Add(New RowStyle)
        Me.label1strKey = New Infragistics.Win.Misc.UltraLabel
        Me.textstrKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strValue = New Infragistics.Win.Misc.UltraLabel
        Me.textstrValue = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwLicenses = New vwLicensesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strKey
        '
        Me.label1strKey.Name = "label1strKey"
        Me.label1strKey.TabIndex = 1
        Me.label1strKey.Tag = "labelstrKey"
        Me.label1strKey.AutoSize = True
        Me.label1strKey.StyleSetName = "FieldUltraLabel"
        Me.label1strKey.Text = "str Key :"
        Me.label1strKey.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strKey.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strKey.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwLicenses.Controls.Add(Me.label1strKey, 0, 0)
        Me.layoutManagerformvwLicenses.SetColumnSpan(Me.label1strKey, 1)
        Me.layoutManagerformvwLicenses.SetRowSpan(Me.label1strKey, 1)
        Me.label1strKey.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strKey.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrKey
        '
        Me.textstrKey.Location = New System.Drawing.Point(0, 0)
        Me.textstrKey.Name = "textstrKey"
        Me.textstrKey.Tag = "strKey"
        Me.textstrKey.TabIndex = 0
        Me.textstrKey.Size = New System.Drawing.Size(366, 22)
        Me.textstrKey.MaxLength = 50
        Me.layoutManagerformvwLicenses.Controls.Add(Me.textstrKey, 1, 0)
        Me.layoutManagerformvwLicenses.SetColumnSpan(Me.textstrKey, 1)
        Me.layoutManagerformvwLicenses.SetRowSpan(Me.textstrKey, 1)
        Me.textstrKey.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrKey.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strValue
        '
        Me.label1strValue.Name = "label1strValue"
        Me.label1strValue.TabIndex = 3
        Me.label1strValue.Tag = "labelstrValue"
        Me.label1strValue.AutoSize = True
        Me.label1strValue.StyleSetName = "FieldUltraLabel"
        Me.label1strValue.Text = "str Value :"
        Me.label1strValue.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strValue.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strValue.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwLicenses.Controls.Add(Me.label1strValue, 0, 1)
        Me.layoutManagerformvwLicenses.SetColumnSpan(Me.label1strValue, 1)
        Me.layoutManagerformvwLicenses.SetRowSpan(Me.label1strValue, 1)
        Me.label1strValue.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strValue.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrValue
        '
        Me.textstrValue.Location = New System.Drawing.Point(0, 0)
        Me.textstrValue.Name = "textstrValue"
        Me.textstrValue.Tag = "strValue"
        Me.textstrValue.TabIndex = 2
        Me.textstrValue.Size = New System.Drawing.Size(366, 22)
        Me.textstrValue.MaxLength = 50
        Me.layoutManagerformvwLicenses.Controls.Add(Me.textstrValue, 1, 1)
        Me.layoutManagerformvwLicenses.SetColumnSpan(Me.textstrValue, 1)
        Me.layoutManagerformvwLicenses.SetRowSpan(Me.textstrValue, 1)
        Me.textstrValue.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrValue.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwLicenses
        '
        Me.layoutManagerformvwLicenses.Controls.Add(Me.userControlDataGridvwLicenses, 0, 2)
        Me.layoutManagerformvwLicenses.SetColumnSpan(Me.userControlDataGridvwLicenses, 2)
        Me.layoutManagerformvwLicenses.SetRowSpan(Me.userControlDataGridvwLicenses, 1)
        Me.userControlDataGridvwLicenses.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwLicenses.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwLicenses.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwLicenses)
        '
        'userControlDataGridvwLicenses
        '
        Me.userControlDataGridvwLicenses.Name = "userControlDataGridvwLicenses"
        Me.userControlDataGridvwLicenses.Dock = DockStyle.Fill
        Me.userControlDataGridvwLicenses.DockPadding.All = 5
        Me.userControlDataGridvwLicenses.FillAtStartup = False
        Me.userControlDataGridvwLicenses.TabIndex = 6
        Me.userControlDataGridvwLicenses.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwLicenses.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwLicenses.DataGrid
        '
        'vwLicensesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwLicensesWorkWith"
        Me.Text = "Work With vwLicenses"
        AddHandler Me.Load, New EventHandler(AddressOf vwLicensesUserControl_Load)
        Me.layoutManagerformvwLicenses.ResumeLayout(False)
        Me.layoutManagerformvwLicenses.PerformLayout()
        CType(Me.textstrKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
