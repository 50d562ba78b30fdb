Namespace SmartParts
Partial Class vwReportAssetTypesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strSupplierName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSupplierName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportAssetTypes As vwReportAssetTypesUserDataGrid
    Private layoutManagerformvwReportAssetTypes As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportAssetTypesUserControl))
        Me.layoutManagerformvwReportAssetTypes = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwReportAssetTypes.SuspendLayout()
        Me.layoutManagerformvwReportAssetTypes.AutoSize = True
        Me.layoutManagerformvwReportAssetTypes.Dock = DockStyle.Fill
        Me.layoutManagerformvwReportAssetTypes.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwReportAssetTypes.AutoScroll = False
        Me.layoutManagerformvwReportAssetTypes.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwReportAssetTypes.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwReportAssetTypes.ColumnCount = 2
        Me.layoutManagerformvwReportAssetTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwReportAssetTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwReportAssetTypes.RowCount = 2
        Me.layoutManagerformvwReportAssetTypes.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwReportAssetTypes.RowStyles.Add(New RowStyle)
        Me.label1strSupplierName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrSupplierName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwReportAssetTypes = New vwReportAssetTypesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSupplierName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSupplierName
        '
        Me.label1strSupplierName.Name = "label1strSupplierName"
        Me.label1strSupplierName.TabIndex = 1
        Me.label1strSupplierName.Tag = "labelstrSupplierName"
        Me.label1strSupplierName.AutoSize = True
        Me.label1strSupplierName.StyleSetName = "FieldUltraLabel"
        Me.label1strSupplierName.Text = "str Supplier Name :"
        Me.label1strSupplierName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSupplierName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strSupplierName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwReportAssetTypes.Controls.Add(Me.label1strSupplierName, 0, 0)
        Me.layoutManagerformvwReportAssetTypes.SetColumnSpan(Me.label1strSupplierName, 1)
        Me.layoutManagerformvwReportAssetTypes.SetRowSpan(Me.label1strSupplierName, 1)
        Me.label1strSupplierName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSupplierName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSupplierName
        '
        Me.textstrSupplierName.Location = New System.Drawing.Point(0, 0)
        Me.textstrSupplierName.Name = "textstrSupplierName"
        Me.textstrSupplierName.Tag = "strSupplierName"
        Me.textstrSupplierName.TabIndex = 0
        Me.textstrSupplierName.Size = New System.Drawing.Size(366, 22)
        Me.textstrSupplierName.MaxLength = 50
        Me.layoutManagerformvwReportAssetTypes.Controls.Add(Me.textstrSupplierName, 1, 0)
        Me.layoutManagerformvwReportAssetTypes.SetColumnSpan(Me.textstrSupplierName, 1)
        Me.layoutManagerformvwReportAssetTypes.SetRowSpan(Me.textstrSupplierName, 1)
        Me.textstrSupplierName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSupplierName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwReportAssetTypes
        '
        Me.layoutManagerformvwReportAssetTypes.Controls.Add(Me.userControlDataGridvwReportAssetTypes, 0, 1)
        Me.layoutManagerformvwReportAssetTypes.SetColumnSpan(Me.userControlDataGridvwReportAssetTypes, 2)
        Me.layoutManagerformvwReportAssetTypes.SetRowSpan(Me.userControlDataGridvwReportAssetTypes, 1)
        Me.userControlDataGridvwReportAssetTypes.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReportAssetTypes.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwReportAssetTypes.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwReportAssetTypes)
        '
        'userControlDataGridvwReportAssetTypes
        '
        Me.userControlDataGridvwReportAssetTypes.Name = "userControlDataGridvwReportAssetTypes"
        Me.userControlDataGridvwReportAssetTypes.Dock = DockStyle.Fill
        Me.userControlDataGridvwReportAssetTypes.DockPadding.All = 5
        Me.userControlDataGridvwReportAssetTypes.FillAtStartup = False
        Me.userControlDataGridvwReportAssetTypes.TabIndex = 4
        Me.userControlDataGridvwReportAssetTypes.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportAssetTypes.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportAssetTypes.DataGrid
        '
        'vwReportAssetTypesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwReportAssetTypesWorkWith"
        Me.Text = "Work With vwReportAssetTypes"
        AddHandler Me.Load, New EventHandler(AddressOf vwReportAssetTypesUserControl_Load)
        Me.layoutManagerformvwReportAssetTypes.ResumeLayout(False)
        Me.layoutManagerformvwReportAssetTypes.PerformLayout()
        CType(Me.textstrSupplierName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
