Namespace SmartParts
Partial Class vwCommsAssetUserControl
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

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private layoutManagerformeaAsset As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strSiteCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrSiteCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strLocationCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrLocationCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strDepartmentCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrDepartmentCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strAssetTypeCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetTypeCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwCommsAsset As vwCommsAssetUserDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCommsAssetUserControl))
        Me.layoutManagerformeaAsset = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformeaAsset.SuspendLayout()
        CType(Me.layoutManagerformeaAsset, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAsset.AutoScroll = False
        Me.layoutManagerformeaAsset.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaAsset.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaAsset.ColumnCount = 2
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaAsset.RowCount = 5
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaAsset.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strSiteCode = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrSiteCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1strLocationCode = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrLocationCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1strDepartmentCode = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrDepartmentCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.label1strAssetTypeCode = New Infragistics.Win.Misc.UltraLabel()
        Me.textstrAssetTypeCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.userControlDataGridvwCommsAsset = New vwCommsAssetUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrSiteCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrDepartmentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrAssetTypeCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strSiteCode
        '
        Me.label1strSiteCode.Name = "label1strSiteCode"
        Me.label1strSiteCode.TabIndex = 1
        Me.label1strSiteCode.Tag = "labelstrSiteCode"
        Me.label1strSiteCode.AutoSize = True
        Me.label1strSiteCode.StyleSetName = "FieldUltraLabel"
        Me.label1strSiteCode.Text = "str Site Code    :"
        Me.label1strSiteCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strSiteCode.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strSiteCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strSiteCode, 0, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strSiteCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strSiteCode, 1)
        Me.label1strSiteCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strSiteCode.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrSiteCode
        '
        Me.textstrSiteCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrSiteCode.Name = "textstrSiteCode"
        Me.textstrSiteCode.Tag = "strSiteCode"
        Me.textstrSiteCode.TabIndex = 0
        Me.textstrSiteCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrSiteCode.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textstrSiteCode, 1, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrSiteCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrSiteCode, 1)
        Me.textstrSiteCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrSiteCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strLocationCode
        '
        Me.label1strLocationCode.Name = "label1strLocationCode"
        Me.label1strLocationCode.TabIndex = 1
        Me.label1strLocationCode.Tag = "labelstrLocationCode"
        Me.label1strLocationCode.AutoSize = True
        Me.label1strLocationCode.StyleSetName = "FieldUltraLabel"
        Me.label1strLocationCode.Text = "str Location Code    :"
        Me.label1strLocationCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strLocationCode.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strLocationCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strLocationCode, 0, 1)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strLocationCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strLocationCode, 1)
        Me.label1strLocationCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strLocationCode.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrLocationCode
        '
        Me.textstrLocationCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrLocationCode.Name = "textstrLocationCode"
        Me.textstrLocationCode.Tag = "strLocationCode"
        Me.textstrLocationCode.TabIndex = 1
        Me.textstrLocationCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrLocationCode.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textstrLocationCode, 1, 1)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrLocationCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrLocationCode, 1)
        Me.textstrLocationCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrLocationCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strDepartmentCode
        '
        Me.label1strDepartmentCode.Name = "label1strDepartmentCode"
        Me.label1strDepartmentCode.TabIndex = 1
        Me.label1strDepartmentCode.Tag = "labelstrDepartmentCode"
        Me.label1strDepartmentCode.AutoSize = True
        Me.label1strDepartmentCode.StyleSetName = "FieldUltraLabel"
        Me.label1strDepartmentCode.Text = "str Department Code    :"
        Me.label1strDepartmentCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strDepartmentCode.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strDepartmentCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strDepartmentCode, 0, 2)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strDepartmentCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strDepartmentCode, 1)
        Me.label1strDepartmentCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strDepartmentCode.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrDepartmentCode
        '
        Me.textstrDepartmentCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrDepartmentCode.Name = "textstrDepartmentCode"
        Me.textstrDepartmentCode.Tag = "strDepartmentCode"
        Me.textstrDepartmentCode.TabIndex = 2
        Me.textstrDepartmentCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrDepartmentCode.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textstrDepartmentCode, 1, 2)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrDepartmentCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrDepartmentCode, 1)
        Me.textstrDepartmentCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrDepartmentCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strAssetTypeCode
        '
        Me.label1strAssetTypeCode.Name = "label1strAssetTypeCode"
        Me.label1strAssetTypeCode.TabIndex = 1
        Me.label1strAssetTypeCode.Tag = "labelstrAssetTypeCode"
        Me.label1strAssetTypeCode.AutoSize = True
        Me.label1strAssetTypeCode.StyleSetName = "FieldUltraLabel"
        Me.label1strAssetTypeCode.Text = "str Asset Type Code    :"
        Me.label1strAssetTypeCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strAssetTypeCode.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strAssetTypeCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(Me.label1strAssetTypeCode, 0, 3)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.label1strAssetTypeCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.label1strAssetTypeCode, 1)
        Me.label1strAssetTypeCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strAssetTypeCode.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrAssetTypeCode
        '
        Me.textstrAssetTypeCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrAssetTypeCode.Name = "textstrAssetTypeCode"
        Me.textstrAssetTypeCode.Tag = "strAssetTypeCode"
        Me.textstrAssetTypeCode.TabIndex = 3
        Me.textstrAssetTypeCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrAssetTypeCode.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(Me.textstrAssetTypeCode, 1, 3)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.textstrAssetTypeCode, 1)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.textstrAssetTypeCode, 1)
        Me.textstrAssetTypeCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAssetTypeCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwCommsAsset
        '
        Me.layoutManagerformeaAsset.Controls.Add(Me.userControlDataGridvwCommsAsset, 0, 4)
        Me.layoutManagerformeaAsset.SetColumnSpan(Me.userControlDataGridvwCommsAsset, 2)
        Me.layoutManagerformeaAsset.SetRowSpan(Me.userControlDataGridvwCommsAsset, 1)
        Me.userControlDataGridvwCommsAsset.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCommsAsset.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCommsAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAsset)
        Me.userControlDataGridvwCommsAsset.Name = "userControlDataGridvwCommsAsset"
        Me.userControlDataGridvwCommsAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwCommsAsset.DockPadding.All = 5
        Me.userControlDataGridvwCommsAsset.FillAtStartup = False
        Me.userControlDataGridvwCommsAsset.TabIndex = 6
        Me.userControlDataGridvwCommsAsset.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCommsAsset.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCommsAsset.DataGrid
        '
        'vwCommsAssetWorkWith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwCommsAssetWorkWith"
        Me.Text = "Work With vwCommsAsset"
        AddHandler Me.Load, AddressOf Me.vwCommsAssetUserControl_Load
        Me.layoutManagerformeaAsset.ResumeLayout(False)
        Me.layoutManagerformeaAsset.PerformLayout()
        CType(Me.textstrSiteCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrDepartmentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrAssetTypeCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
