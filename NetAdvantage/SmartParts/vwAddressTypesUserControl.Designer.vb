Namespace SmartParts
Partial Class vwAddressTypesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strAddressType As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAddressType As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwAddressTypes As vwAddressTypesUserDataGrid
    Private layoutManagerformvwAddressTypes As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAddressTypesUserControl))
        Me.layoutManagerformvwAddressTypes = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwAddressTypes.SuspendLayout()
        Me.layoutManagerformvwAddressTypes.AutoSize = True
        Me.layoutManagerformvwAddressTypes.Dock = DockStyle.Fill
        Me.layoutManagerformvwAddressTypes.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwAddressTypes.AutoScroll = False
        Me.layoutManagerformvwAddressTypes.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwAddressTypes.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwAddressTypes.ColumnCount = 2
        Me.layoutManagerformvwAddressTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwAddressTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwAddressTypes.RowCount = 2
        Me.layoutManagerformvwAddressTypes.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwAddressTypes.RowStyles.Add(New RowStyle)
        Me.label1strAddressType = New Infragistics.Win.Misc.UltraLabel
        Me.textstrAddressType = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwAddressTypes = New vwAddressTypesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrAddressType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strAddressType
        '
        Me.label1strAddressType.Name = "label1strAddressType"
        Me.label1strAddressType.TabIndex = 1
        Me.label1strAddressType.Tag = "labelstrAddressType"
        Me.label1strAddressType.AutoSize = True
        Me.label1strAddressType.StyleSetName = "FieldUltraLabel"
        Me.label1strAddressType.Text = "str Address Type :"
        Me.label1strAddressType.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strAddressType.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strAddressType.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwAddressTypes.Controls.Add(Me.label1strAddressType, 0, 0)
        Me.layoutManagerformvwAddressTypes.SetColumnSpan(Me.label1strAddressType, 1)
        Me.layoutManagerformvwAddressTypes.SetRowSpan(Me.label1strAddressType, 1)
        Me.label1strAddressType.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strAddressType.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrAddressType
        '
        Me.textstrAddressType.Location = New System.Drawing.Point(0, 0)
        Me.textstrAddressType.Name = "textstrAddressType"
        Me.textstrAddressType.Tag = "strAddressType"
        Me.textstrAddressType.TabIndex = 0
        Me.textstrAddressType.Size = New System.Drawing.Size(366, 22)
        Me.textstrAddressType.MaxLength = 50
        Me.layoutManagerformvwAddressTypes.Controls.Add(Me.textstrAddressType, 1, 0)
        Me.layoutManagerformvwAddressTypes.SetColumnSpan(Me.textstrAddressType, 1)
        Me.layoutManagerformvwAddressTypes.SetRowSpan(Me.textstrAddressType, 1)
        Me.textstrAddressType.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAddressType.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwAddressTypes
        '
        Me.layoutManagerformvwAddressTypes.Controls.Add(Me.userControlDataGridvwAddressTypes, 0, 1)
        Me.layoutManagerformvwAddressTypes.SetColumnSpan(Me.userControlDataGridvwAddressTypes, 2)
        Me.layoutManagerformvwAddressTypes.SetRowSpan(Me.userControlDataGridvwAddressTypes, 1)
        Me.userControlDataGridvwAddressTypes.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwAddressTypes.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwAddressTypes.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwAddressTypes)
        '
        'userControlDataGridvwAddressTypes
        '
        Me.userControlDataGridvwAddressTypes.Name = "userControlDataGridvwAddressTypes"
        Me.userControlDataGridvwAddressTypes.Dock = DockStyle.Fill
        Me.userControlDataGridvwAddressTypes.DockPadding.All = 5
        Me.userControlDataGridvwAddressTypes.FillAtStartup = False
        Me.userControlDataGridvwAddressTypes.TabIndex = 4
        Me.userControlDataGridvwAddressTypes.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAddressTypes.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAddressTypes.DataGrid
        '
        'vwAddressTypesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwAddressTypesWorkWith"
        Me.Text = "Work With vwAddressTypes"
        AddHandler Me.Load, New EventHandler(AddressOf vwAddressTypesUserControl_Load)
        Me.layoutManagerformvwAddressTypes.ResumeLayout(False)
        Me.layoutManagerformvwAddressTypes.PerformLayout()
        CType(Me.textstrAddressType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
