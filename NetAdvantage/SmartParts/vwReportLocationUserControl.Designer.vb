Namespace SmartParts
Partial Class vwReportLocationUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strSiteDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSiteDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwReportLocation As vwReportLocationUserDataGrid
    Private layoutManagerformvwReportLocation As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwReportLocationUserControl))
        Me.layoutManagerformvwReportLocation = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwReportLocation.SuspendLayout()
        Me.layoutManagerformvwReportLocation.AutoSize = True
        Me.layoutManagerformvwReportLocation.Dock = DockStyle.Fill
        Me.layoutManagerformvwReportLocation.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwReportLocation.AutoScroll = False
        Me.layoutManagerformvwReportLocation.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwReportLocation.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwReportLocation.ColumnCount = 2
        Me.layoutManagerformvwReportLocation.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwReportLocation.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwReportLocation.RowCount = 2
        Me.layoutManagerformvwReportLocation.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwReportLocation.RowStyles.Add(New RowStyle)
        Me.label1strSiteDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrSiteDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwReportLocation = New vwReportLocationUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSiteDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSiteDescription
        '
        Me.label1strSiteDescription.Name = "label1strSiteDescription"
        Me.label1strSiteDescription.TabIndex = 1
        Me.label1strSiteDescription.Tag = "labelstrSiteDescription"
        Me.label1strSiteDescription.AutoSize = True
        Me.label1strSiteDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strSiteDescription.Text = "str Site Description :"
        Me.label1strSiteDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSiteDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strSiteDescription.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwReportLocation.Controls.Add(Me.label1strSiteDescription, 0, 0)
        Me.layoutManagerformvwReportLocation.SetColumnSpan(Me.label1strSiteDescription, 1)
        Me.layoutManagerformvwReportLocation.SetRowSpan(Me.label1strSiteDescription, 1)
        Me.label1strSiteDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSiteDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSiteDescription
        '
        Me.textstrSiteDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrSiteDescription.Name = "textstrSiteDescription"
        Me.textstrSiteDescription.Tag = "strSiteDescription"
        Me.textstrSiteDescription.TabIndex = 0
        Me.textstrSiteDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrSiteDescription.MaxLength = 50
        Me.layoutManagerformvwReportLocation.Controls.Add(Me.textstrSiteDescription, 1, 0)
        Me.layoutManagerformvwReportLocation.SetColumnSpan(Me.textstrSiteDescription, 1)
        Me.layoutManagerformvwReportLocation.SetRowSpan(Me.textstrSiteDescription, 1)
        Me.textstrSiteDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSiteDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwReportLocation
        '
        Me.layoutManagerformvwReportLocation.Controls.Add(Me.userControlDataGridvwReportLocation, 0, 1)
        Me.layoutManagerformvwReportLocation.SetColumnSpan(Me.userControlDataGridvwReportLocation, 2)
        Me.layoutManagerformvwReportLocation.SetRowSpan(Me.userControlDataGridvwReportLocation, 1)
        Me.userControlDataGridvwReportLocation.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwReportLocation.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwReportLocation.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwReportLocation)
        '
        'userControlDataGridvwReportLocation
        '
        Me.userControlDataGridvwReportLocation.Name = "userControlDataGridvwReportLocation"
        Me.userControlDataGridvwReportLocation.Dock = DockStyle.Fill
        Me.userControlDataGridvwReportLocation.DockPadding.All = 5
        Me.userControlDataGridvwReportLocation.FillAtStartup = False
        Me.userControlDataGridvwReportLocation.TabIndex = 4
        Me.userControlDataGridvwReportLocation.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportLocation.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwReportLocation.DataGrid
        '
        'vwReportLocationUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwReportLocationWorkWith"
        Me.Text = "Work With vwReportLocation"
        AddHandler Me.Load, New EventHandler(AddressOf vwReportLocationUserControl_Load)
        Me.layoutManagerformvwReportLocation.ResumeLayout(False)
        Me.layoutManagerformvwReportLocation.PerformLayout()
        CType(Me.textstrSiteDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
