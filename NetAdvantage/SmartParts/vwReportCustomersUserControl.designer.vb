Namespace SmartParts
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vwReportCustomersUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportCustomersUserControl))
        Me.layoutManagerformxAddresses = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformxAddresses.SuspendLayout()
        Me.layoutManagerformxAddresses.AutoSize = True
        Me.layoutManagerformxAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformxAddresses.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformxAddresses.AutoScroll = False
        Me.layoutManagerformxAddresses.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformxAddresses.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformxAddresses.ColumnCount = 2
        Me.layoutManagerformxAddresses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformxAddresses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformxAddresses.RowCount = 2
        Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformxAddresses.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strCompanyName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCompanyName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwReportCustomers = New vwReportCustomersUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strCompanyName
        '
        Me.label1strCompanyName.Name = "label1strCompanyName"
        Me.label1strCompanyName.TabIndex = 1
        Me.label1strCompanyName.Tag = "labelstrCompanyName"
        Me.label1strCompanyName.AutoSize = True
        Me.label1strCompanyName.StyleSetName = "FieldUltraLabel"
        Me.label1strCompanyName.Text = "str Company Name  :"
        Me.label1strCompanyName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strCompanyName.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)
        Me.label1strCompanyName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformxAddresses.Controls.Add(Me.label1strCompanyName, 0, 0)
        Me.layoutManagerformxAddresses.SetColumnSpan(Me.label1strCompanyName, 1)
        Me.layoutManagerformxAddresses.SetRowSpan(Me.label1strCompanyName, 1)
        Me.label1strCompanyName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strCompanyName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrCompanyName
        '
        Me.textstrCompanyName.Location = New System.Drawing.Point(0, 0)
        Me.textstrCompanyName.Name = "textstrCompanyName"
        Me.textstrCompanyName.Tag = "strCompanyName"
        Me.textstrCompanyName.TabIndex = 0
        Me.textstrCompanyName.Size = New System.Drawing.Size(366, 22)
        Me.textstrCompanyName.MaxLength = 50
        Me.layoutManagerformxAddresses.Controls.Add(Me.textstrCompanyName, 1, 0)
        Me.layoutManagerformxAddresses.SetColumnSpan(Me.textstrCompanyName, 1)
        Me.layoutManagerformxAddresses.SetRowSpan(Me.textstrCompanyName, 1)
        Me.textstrCompanyName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCompanyName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwReportCustomers
        '
        Me.layoutManagerformxAddresses.Controls.Add(Me.userControlDataGridvwReportCustomers, 0, 1)
        Me.layoutManagerformxAddresses.SetColumnSpan(Me.userControlDataGridvwReportCustomers, 2)
        Me.layoutManagerformxAddresses.SetRowSpan(Me.userControlDataGridvwReportCustomers, 1)
        Me.userControlDataGridvwReportCustomers.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReportCustomers.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwReportCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformxAddresses)
        Me.userControlDataGridvwReportCustomers.Name = "userControlDataGridvwReportCustomers"
        Me.userControlDataGridvwReportCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportCustomers.DockPadding.All = 5
        Me.userControlDataGridvwReportCustomers.FillAtStartup = False
        Me.userControlDataGridvwReportCustomers.TabIndex = 6
        Me.userControlDataGridvwReportCustomers.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportCustomers.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportCustomers.DataGrid
        '
        'vwReportCustomersUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwReportCustomersWorkWith"
        Me.Text = "Work With vwReportCustomers"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwReportCustomersUserControl_Load)
        Me.layoutManagerformxAddresses.ResumeLayout(False)
        Me.layoutManagerformxAddresses.PerformLayout()
        CType(Me.textstrCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private layoutManagerformxAddresses As Global.System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strCompanyName As Global.Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCompanyName As Global.Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportCustomers As NetAdvantage.SmartParts.vwReportCustomersUserDataGrid

End Class
End Namespace
