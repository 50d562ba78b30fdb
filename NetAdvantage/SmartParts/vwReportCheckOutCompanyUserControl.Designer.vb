Namespace SmartParts
Partial Class vwReportCheckOutCompanyUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportCheckOutCompany As vwReportCheckOutCompanyUserDataGrid
    Private layoutManagerformvwReportCheckOutCompany As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportCheckOutCompanyUserControl))
        Me.layoutManagerformvwReportCheckOutCompany = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwReportCheckOutCompany.SuspendLayout()
        Me.layoutManagerformvwReportCheckOutCompany.AutoSize = True
        Me.layoutManagerformvwReportCheckOutCompany.Dock = DockStyle.Fill
        Me.layoutManagerformvwReportCheckOutCompany.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwReportCheckOutCompany.AutoScroll = False
        Me.layoutManagerformvwReportCheckOutCompany.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwReportCheckOutCompany.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwReportCheckOutCompany.ColumnCount = 2
        Me.layoutManagerformvwReportCheckOutCompany.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwReportCheckOutCompany.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwReportCheckOutCompany.RowCount = 2
        Me.layoutManagerformvwReportCheckOutCompany.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwReportCheckOutCompany.RowStyles.Add(New RowStyle)
        Me.label1strName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwReportCheckOutCompany = New vwReportCheckOutCompanyUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strName
        '
        Me.label1strName.Name = "label1strName"
        Me.label1strName.TabIndex = 1
        Me.label1strName.Tag = "labelstrName"
        Me.label1strName.AutoSize = True
        Me.label1strName.StyleSetName = "FieldUltraLabel"
        Me.label1strName.Text = "str Name :"
        Me.label1strName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwReportCheckOutCompany.Controls.Add(Me.label1strName, 0, 0)
        Me.layoutManagerformvwReportCheckOutCompany.SetColumnSpan(Me.label1strName, 1)
        Me.layoutManagerformvwReportCheckOutCompany.SetRowSpan(Me.label1strName, 1)
        Me.label1strName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrName
        '
        Me.textstrName.Location = New System.Drawing.Point(0, 0)
        Me.textstrName.Name = "textstrName"
        Me.textstrName.Tag = "strName"
        Me.textstrName.TabIndex = 0
        Me.textstrName.Size = New System.Drawing.Size(366, 22)
        Me.textstrName.MaxLength = 50
        Me.layoutManagerformvwReportCheckOutCompany.Controls.Add(Me.textstrName, 1, 0)
        Me.layoutManagerformvwReportCheckOutCompany.SetColumnSpan(Me.textstrName, 1)
        Me.layoutManagerformvwReportCheckOutCompany.SetRowSpan(Me.textstrName, 1)
        Me.textstrName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwReportCheckOutCompany
        '
        Me.layoutManagerformvwReportCheckOutCompany.Controls.Add(Me.userControlDataGridvwReportCheckOutCompany, 0, 1)
        Me.layoutManagerformvwReportCheckOutCompany.SetColumnSpan(Me.userControlDataGridvwReportCheckOutCompany, 2)
        Me.layoutManagerformvwReportCheckOutCompany.SetRowSpan(Me.userControlDataGridvwReportCheckOutCompany, 1)
        Me.userControlDataGridvwReportCheckOutCompany.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReportCheckOutCompany.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwReportCheckOutCompany.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwReportCheckOutCompany)
        '
        'userControlDataGridvwReportCheckOutCompany
        '
        Me.userControlDataGridvwReportCheckOutCompany.Name = "userControlDataGridvwReportCheckOutCompany"
        Me.userControlDataGridvwReportCheckOutCompany.Dock = DockStyle.Fill
        Me.userControlDataGridvwReportCheckOutCompany.DockPadding.All = 5
        Me.userControlDataGridvwReportCheckOutCompany.FillAtStartup = False
        Me.userControlDataGridvwReportCheckOutCompany.TabIndex = 4
        Me.userControlDataGridvwReportCheckOutCompany.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportCheckOutCompany.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportCheckOutCompany.DataGrid
        '
        'vwReportCheckOutCompanyUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwReportCheckOutCompanyWorkWith"
        Me.Text = "Work With vwReportCheckOutCompany"
        AddHandler Me.Load, New EventHandler(AddressOf vwReportCheckOutCompanyUserControl_Load)
        Me.layoutManagerformvwReportCheckOutCompany.ResumeLayout(False)
        Me.layoutManagerformvwReportCheckOutCompany.PerformLayout()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
