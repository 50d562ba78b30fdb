Namespace SmartParts
Partial Class vwDefaultsUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strKey As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwDefaults As vwDefaultsUserDataGrid
    Private layoutManagerformvwDefaults As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwDefaultsUserControl))
        Me.layoutManagerformvwDefaults = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwDefaults.SuspendLayout()
        Me.layoutManagerformvwDefaults.AutoSize = True
        Me.layoutManagerformvwDefaults.Dock = DockStyle.Fill
        Me.layoutManagerformvwDefaults.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwDefaults.AutoScroll = False
        Me.layoutManagerformvwDefaults.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwDefaults.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwDefaults.ColumnCount = 2
        Me.layoutManagerformvwDefaults.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwDefaults.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwDefaults.RowCount = 2
        Me.layoutManagerformvwDefaults.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwDefaults.RowStyles.Add(New RowStyle)
        Me.label1strKey = New Infragistics.Win.Misc.UltraLabel
        Me.textstrKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwDefaults = New vwDefaultsUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrKey, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformvwDefaults.Controls.Add(Me.label1strKey, 0, 0)
        Me.layoutManagerformvwDefaults.SetColumnSpan(Me.label1strKey, 1)
        Me.layoutManagerformvwDefaults.SetRowSpan(Me.label1strKey, 1)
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
        Me.layoutManagerformvwDefaults.Controls.Add(Me.textstrKey, 1, 0)
        Me.layoutManagerformvwDefaults.SetColumnSpan(Me.textstrKey, 1)
        Me.layoutManagerformvwDefaults.SetRowSpan(Me.textstrKey, 1)
        Me.textstrKey.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrKey.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwDefaults
        '
        Me.layoutManagerformvwDefaults.Controls.Add(Me.userControlDataGridvwDefaults, 0, 1)
        Me.layoutManagerformvwDefaults.SetColumnSpan(Me.userControlDataGridvwDefaults, 2)
        Me.layoutManagerformvwDefaults.SetRowSpan(Me.userControlDataGridvwDefaults, 1)
        Me.userControlDataGridvwDefaults.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwDefaults.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwDefaults.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwDefaults)
        '
        'userControlDataGridvwDefaults
        '
        Me.userControlDataGridvwDefaults.Name = "userControlDataGridvwDefaults"
        Me.userControlDataGridvwDefaults.Dock = DockStyle.Fill
        Me.userControlDataGridvwDefaults.DockPadding.All = 5
        Me.userControlDataGridvwDefaults.FillAtStartup = False
        Me.userControlDataGridvwDefaults.TabIndex = 4
        Me.userControlDataGridvwDefaults.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwDefaults.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwDefaults.DataGrid
        '
        'vwDefaultsUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwDefaultsWorkWith"
        Me.Text = "Work With vwDefaults"
        AddHandler Me.Load, New EventHandler(AddressOf vwDefaultsUserControl_Load)
        Me.layoutManagerformvwDefaults.ResumeLayout(False)
        Me.layoutManagerformvwDefaults.PerformLayout()
        CType(Me.textstrKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
