Namespace SmartParts

Partial Class vwSiteUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwSiteUserControl))
        Me.layoutManagerformeaSite = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformeaSite.SuspendLayout()
        '
        'layoutManagerformeaSite
        '
        Me.layoutManagerformeaSite.AutoSize = True
        Me.layoutManagerformeaSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaSite.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaSite.AutoScroll = False
        Me.layoutManagerformeaSite.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaSite.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaSite.ColumnCount = 2
        Me.layoutManagerformeaSite.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaSite.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaSite.RowCount = 2
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaSite.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strSiteName = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrSiteName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.userControlDataGridvwSite = New vwSiteUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSiteName
        '
        Me.label1strSiteName.Name = "label1strSiteName"
        Me.label1strSiteName.TabIndex = 1
        Me.label1strSiteName.Tag = "labelstrSiteName"
        Me.label1strSiteName.AutoSize = True
        Me.label1strSiteName.StyleSetName = "FieldUltraLabel"
        Me.label1strSiteName.Text = "Site Name :"
        Me.label1strSiteName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSiteName.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strSiteName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaSite.Controls.Add(Me.label1strSiteName, 0, 0)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.label1strSiteName, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.label1strSiteName, 1)
        Me.label1strSiteName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSiteName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSiteName
        '
        Me.textstrSiteName.Location = New System.Drawing.Point(0, 0)
        Me.textstrSiteName.Name = "textstrSiteName"
        Me.textstrSiteName.Tag = "strSiteName"
        Me.textstrSiteName.TabIndex = 0
        Me.textstrSiteName.Size = New System.Drawing.Size(366, 22)
        Me.textstrSiteName.MaxLength = 50
        Me.layoutManagerformeaSite.Controls.Add(Me.textstrSiteName, 1, 0)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.textstrSiteName, 1)
        Me.layoutManagerformeaSite.SetRowSpan(Me.textstrSiteName, 1)
        Me.textstrSiteName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSiteName.MinimumSize = New System.Drawing.Size(366, 22)
        Me.layoutManagerformeaSite.Controls.Add(Me.userControlDataGridvwSite, 0, 1)
        Me.layoutManagerformeaSite.SetColumnSpan(Me.userControlDataGridvwSite, 2)
        Me.layoutManagerformeaSite.SetRowSpan(Me.userControlDataGridvwSite, 1)
        Me.userControlDataGridvwSite.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwSite.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwSite.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'userControlDataGridvwSite
        '
        Me.Controls.Add(Me.layoutManagerformeaSite)
        Me.userControlDataGridvwSite.Name = "userControlDataGridvwSite"
        Me.userControlDataGridvwSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwSite.DockPadding.All = 5
        Me.userControlDataGridvwSite.FillAtStartup = False
        Me.userControlDataGridvwSite.TabIndex = 6
        Me.userControlDataGridvwSite.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwSite.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwSite.DataGrid

        '
        'eaSiteWorkWith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaSiteWorkWith"
        Me.Text = "Work With eaSite"
        AddHandler Me.Load, AddressOf vwSiteUserControl_Load
        Me.layoutManagerformeaSite.ResumeLayout(False)
        Me.layoutManagerformeaSite.PerformLayout()
        CType(Me.textstrSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ' Components
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Private layoutManagerformeaSite As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strSiteName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSiteName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwSite As vwSiteUserDataGrid
End Class
End Namespace
