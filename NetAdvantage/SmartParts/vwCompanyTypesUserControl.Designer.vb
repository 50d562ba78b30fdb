Namespace SmartParts
Partial Class vwCompanyTypesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strCompanyType As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCompanyType As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1blnShow As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkblnShow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwCompanyTypes As vwCompanyTypesUserDataGrid
    Private layoutManagerformvwCompanyTypes As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwCompanyTypesUserControl))
        Me.layoutManagerformvwCompanyTypes = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwCompanyTypes.SuspendLayout()
        Me.layoutManagerformvwCompanyTypes.AutoSize = True
        Me.layoutManagerformvwCompanyTypes.Dock = DockStyle.Fill
        Me.layoutManagerformvwCompanyTypes.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwCompanyTypes.AutoScroll = False
        Me.layoutManagerformvwCompanyTypes.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwCompanyTypes.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwCompanyTypes.ColumnCount = 2
        Me.layoutManagerformvwCompanyTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCompanyTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCompanyTypes.RowCount = 3
        Me.layoutManagerformvwCompanyTypes.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanyTypes.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCompanyTypes.RowStyles.Add(New RowStyle)
        Me.label1strCompanyType = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCompanyType = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1blnShow = New Infragistics.Win.Misc.UltraLabel
        Me.checkblnShow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridvwCompanyTypes = New vwCompanyTypesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrCompanyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkblnShow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strCompanyType
        '
        Me.label1strCompanyType.Name = "label1strCompanyType"
        Me.label1strCompanyType.TabIndex = 1
        Me.label1strCompanyType.Tag = "labelstrCompanyType"
        Me.label1strCompanyType.AutoSize = True
        Me.label1strCompanyType.StyleSetName = "FieldUltraLabel"
        Me.label1strCompanyType.Text = "str Company Type :"
        Me.label1strCompanyType.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strCompanyType.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strCompanyType.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanyTypes.Controls.Add(Me.label1strCompanyType, 0, 0)
        Me.layoutManagerformvwCompanyTypes.SetColumnSpan(Me.label1strCompanyType, 1)
        Me.layoutManagerformvwCompanyTypes.SetRowSpan(Me.label1strCompanyType, 1)
        Me.label1strCompanyType.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strCompanyType.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrCompanyType
        '
        Me.textstrCompanyType.Location = New System.Drawing.Point(0, 0)
        Me.textstrCompanyType.Name = "textstrCompanyType"
        Me.textstrCompanyType.Tag = "strCompanyType"
        Me.textstrCompanyType.TabIndex = 0
        Me.textstrCompanyType.Size = New System.Drawing.Size(366, 22)
        Me.textstrCompanyType.MaxLength = 50
        Me.layoutManagerformvwCompanyTypes.Controls.Add(Me.textstrCompanyType, 1, 0)
        Me.layoutManagerformvwCompanyTypes.SetColumnSpan(Me.textstrCompanyType, 1)
        Me.layoutManagerformvwCompanyTypes.SetRowSpan(Me.textstrCompanyType, 1)
        Me.textstrCompanyType.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrCompanyType.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1blnShow
        '
        Me.label1blnShow.Name = "label1blnShow"
        Me.label1blnShow.TabIndex = 3
        Me.label1blnShow.Tag = "labelblnShow"
        Me.label1blnShow.AutoSize = True
        Me.label1blnShow.StyleSetName = "FieldUltraLabel"
        Me.label1blnShow.Text = "bln Show :"
        Me.label1blnShow.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1blnShow.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1blnShow.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCompanyTypes.Controls.Add(Me.label1blnShow, 0, 1)
        Me.layoutManagerformvwCompanyTypes.SetColumnSpan(Me.label1blnShow, 1)
        Me.layoutManagerformvwCompanyTypes.SetRowSpan(Me.label1blnShow, 1)
        Me.label1blnShow.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1blnShow.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkblnShow
        '
        Me.checkblnShow.Location = New System.Drawing.Point(0, 0)
        Me.checkblnShow.Name = "checkblnShow"
        Me.checkblnShow.Tag = "blnShow"
        Me.checkblnShow.TabIndex = 2
        Me.checkblnShow.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformvwCompanyTypes.Controls.Add(Me.checkblnShow, 1, 1)
        Me.layoutManagerformvwCompanyTypes.SetColumnSpan(Me.checkblnShow, 1)
        Me.layoutManagerformvwCompanyTypes.SetRowSpan(Me.checkblnShow, 1)
        Me.checkblnShow.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkblnShow.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'userControlDataGridvwCompanyTypes
        '
        Me.layoutManagerformvwCompanyTypes.Controls.Add(Me.userControlDataGridvwCompanyTypes, 0, 2)
        Me.layoutManagerformvwCompanyTypes.SetColumnSpan(Me.userControlDataGridvwCompanyTypes, 2)
        Me.layoutManagerformvwCompanyTypes.SetRowSpan(Me.userControlDataGridvwCompanyTypes, 1)
        Me.userControlDataGridvwCompanyTypes.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCompanyTypes.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCompanyTypes.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwCompanyTypes)
        '
        'userControlDataGridvwCompanyTypes
        '
        Me.userControlDataGridvwCompanyTypes.Name = "userControlDataGridvwCompanyTypes"
        Me.userControlDataGridvwCompanyTypes.Dock = DockStyle.Fill
        Me.userControlDataGridvwCompanyTypes.DockPadding.All = 5
        Me.userControlDataGridvwCompanyTypes.FillAtStartup = False
        Me.userControlDataGridvwCompanyTypes.TabIndex = 6
        Me.userControlDataGridvwCompanyTypes.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCompanyTypes.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCompanyTypes.DataGrid
        '
        'vwCompanyTypesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwCompanyTypesWorkWith"
        Me.Text = "Work With vwCompanyTypes"
        AddHandler Me.Load, New EventHandler(AddressOf vwCompanyTypesUserControl_Load)
        Me.layoutManagerformvwCompanyTypes.ResumeLayout(False)
        Me.layoutManagerformvwCompanyTypes.PerformLayout()
        CType(Me.textstrCompanyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkblnShow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
