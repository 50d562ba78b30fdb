Namespace SmartParts
Partial Class vwCompaniesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strCompanyType As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCompanyType As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1blnIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkblnIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents label1blnShow As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkblnShow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwCompanies As vwCompaniesUserDataGrid
    Private layoutManagerformvwCompanies As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCompaniesUserControl))
        Me.layoutManagerformvwCompanies = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwCompanies.SuspendLayout()
        Me.layoutManagerformvwCompanies.AutoSize = True
        Me.layoutManagerformvwCompanies.Dock = DockStyle.Fill
        Me.layoutManagerformvwCompanies.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwCompanies.AutoScroll = False
        Me.layoutManagerformvwCompanies.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwCompanies.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwCompanies.ColumnCount = 2
        Me.layoutManagerformvwCompanies.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCompanies.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCompanies.RowCount = 6
        Me.layoutManagerformvwCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanies.RowStyles.Add(New RowStyle)
        Me.label1strCode = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strCompanyType = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCompanyType = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1blnIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkblnIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.label1blnShow = New Infragistics.Win.Misc.UltraLabel
        Me.checkblnShow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridvwCompanies = New vwCompaniesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrCompanyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkblnIsActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkblnShow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strCode
        '
        Me.label1strCode.Name = "label1strCode"
        Me.label1strCode.TabIndex = 1
        Me.label1strCode.Tag = "labelstrCode"
        Me.label1strCode.AutoSize = True
        Me.label1strCode.StyleSetName = "FieldUltraLabel"
        Me.label1strCode.Text = "str Code :"
        Me.label1strCode.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strCode.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strCode.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanies.Controls.Add(Me.label1strCode, 0, 0)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.label1strCode, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.label1strCode, 1)
        Me.label1strCode.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strCode.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrCode
        '
        Me.textstrCode.Location = New System.Drawing.Point(0, 0)
        Me.textstrCode.Name = "textstrCode"
        Me.textstrCode.Tag = "strCode"
        Me.textstrCode.TabIndex = 0
        Me.textstrCode.Size = New System.Drawing.Size(366, 22)
        Me.textstrCode.MaxLength = 50
        Me.layoutManagerformvwCompanies.Controls.Add(Me.textstrCode, 1, 0)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.textstrCode, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.textstrCode, 1)
        Me.textstrCode.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCode.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strName
        '
        Me.label1strName.Name = "label1strName"
        Me.label1strName.TabIndex = 3
        Me.label1strName.Tag = "labelstrName"
        Me.label1strName.AutoSize = True
        Me.label1strName.StyleSetName = "FieldUltraLabel"
        Me.label1strName.Text = "str Name :"
        Me.label1strName.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strName.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanies.Controls.Add(Me.label1strName, 0, 1)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.label1strName, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.label1strName, 1)
        Me.label1strName.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strName.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrName
        '
        Me.textstrName.Location = New System.Drawing.Point(0, 0)
        Me.textstrName.Name = "textstrName"
        Me.textstrName.Tag = "strName"
        Me.textstrName.TabIndex = 2
        Me.textstrName.Size = New System.Drawing.Size(366, 22)
        Me.textstrName.MaxLength = 50
        Me.layoutManagerformvwCompanies.Controls.Add(Me.textstrName, 1, 1)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.textstrName, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.textstrName, 1)
        Me.textstrName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strCompanyType
        '
        Me.label1strCompanyType.Name = "label1strCompanyType"
        Me.label1strCompanyType.TabIndex = 5
        Me.label1strCompanyType.Tag = "labelstrCompanyType"
        Me.label1strCompanyType.AutoSize = True
        Me.label1strCompanyType.StyleSetName = "FieldUltraLabel"
        Me.label1strCompanyType.Text = "str Company Type :"
        Me.label1strCompanyType.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strCompanyType.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strCompanyType.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanies.Controls.Add(Me.label1strCompanyType, 0, 2)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.label1strCompanyType, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.label1strCompanyType, 1)
        Me.label1strCompanyType.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strCompanyType.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrCompanyType
        '
        Me.textstrCompanyType.Location = New System.Drawing.Point(0, 0)
        Me.textstrCompanyType.Name = "textstrCompanyType"
        Me.textstrCompanyType.Tag = "strCompanyType"
        Me.textstrCompanyType.TabIndex = 4
        Me.textstrCompanyType.Size = New System.Drawing.Size(366, 22)
        Me.textstrCompanyType.MaxLength = 50
        Me.layoutManagerformvwCompanies.Controls.Add(Me.textstrCompanyType, 1, 2)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.textstrCompanyType, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.textstrCompanyType, 1)
        Me.textstrCompanyType.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCompanyType.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1blnIsActive
        '
        Me.label1blnIsActive.Name = "label1blnIsActive"
        Me.label1blnIsActive.TabIndex = 7
        Me.label1blnIsActive.Tag = "labelblnIsActive"
        Me.label1blnIsActive.AutoSize = True
        Me.label1blnIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1blnIsActive.Text = "bln Is Active :"
        Me.label1blnIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1blnIsActive.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1blnIsActive.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanies.Controls.Add(Me.label1blnIsActive, 0, 3)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.label1blnIsActive, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.label1blnIsActive, 1)
        Me.label1blnIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1blnIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkblnIsActive
        '
        Me.checkblnIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkblnIsActive.Name = "checkblnIsActive"
        Me.checkblnIsActive.Tag = "blnIsActive"
        Me.checkblnIsActive.TabIndex = 6
        Me.checkblnIsActive.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformvwCompanies.Controls.Add(Me.checkblnIsActive, 1, 3)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.checkblnIsActive, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.checkblnIsActive, 1)
        Me.checkblnIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkblnIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'label1blnShow
        '
        Me.label1blnShow.Name = "label1blnShow"
        Me.label1blnShow.TabIndex = 9
        Me.label1blnShow.Tag = "labelblnShow"
        Me.label1blnShow.AutoSize = True
        Me.label1blnShow.StyleSetName = "FieldUltraLabel"
        Me.label1blnShow.Text = "bln Show :"
        Me.label1blnShow.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1blnShow.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1blnShow.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanies.Controls.Add(Me.label1blnShow, 0, 4)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.label1blnShow, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.label1blnShow, 1)
        Me.label1blnShow.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1blnShow.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkblnShow
        '
        Me.checkblnShow.Location = New System.Drawing.Point(0, 0)
        Me.checkblnShow.Name = "checkblnShow"
        Me.checkblnShow.Tag = "blnShow"
        Me.checkblnShow.TabIndex = 8
        Me.checkblnShow.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformvwCompanies.Controls.Add(Me.checkblnShow, 1, 4)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.checkblnShow, 1)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.checkblnShow, 1)
        Me.checkblnShow.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkblnShow.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'userControlDataGridvwCompanies
        '
        Me.layoutManagerformvwCompanies.Controls.Add(Me.userControlDataGridvwCompanies, 0, 5)
        Me.layoutManagerformvwCompanies.SetColumnSpan(Me.userControlDataGridvwCompanies, 2)
        Me.layoutManagerformvwCompanies.SetRowSpan(Me.userControlDataGridvwCompanies, 1)
        Me.userControlDataGridvwCompanies.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCompanies.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCompanies.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwCompanies)
        '
        'userControlDataGridvwCompanies
        '
        Me.userControlDataGridvwCompanies.Name = "userControlDataGridvwCompanies"
        Me.userControlDataGridvwCompanies.Dock = DockStyle.Fill
        Me.userControlDataGridvwCompanies.DockPadding.All = 5
        Me.userControlDataGridvwCompanies.FillAtStartup = False
        Me.userControlDataGridvwCompanies.TabIndex = 12
        Me.userControlDataGridvwCompanies.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCompanies.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCompanies.DataGrid
        '
        'vwCompaniesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwCompaniesWorkWith"
        Me.Text = "Work With vwCompanies"
        AddHandler Me.Load, New EventHandler(AddressOf vwCompaniesUserControl_Load)
        Me.layoutManagerformvwCompanies.ResumeLayout(False)
        Me.layoutManagerformvwCompanies.PerformLayout()
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrCompanyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkblnIsActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkblnShow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
