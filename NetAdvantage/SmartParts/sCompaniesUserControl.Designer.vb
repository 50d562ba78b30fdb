Namespace SmartParts
Partial Class sCompaniesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strCode As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridsCompanies As sCompaniesUserDataGrid
    Private layoutManagerformsCompanies As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sCompaniesUserControl))
        Me.layoutManagerformsCompanies = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformsCompanies.SuspendLayout()
        Me.layoutManagerformsCompanies.AutoSize = True
        Me.layoutManagerformsCompanies.Dock = DockStyle.Fill
        Me.layoutManagerformsCompanies.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformsCompanies.AutoScroll = False
        Me.layoutManagerformsCompanies.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformsCompanies.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformsCompanies.ColumnCount = 2
        Me.layoutManagerformsCompanies.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformsCompanies.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformsCompanies.RowCount = 3
        Me.layoutManagerformsCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformsCompanies.RowStyles.Add(New RowStyle)
        Me.layoutManagerformsCompanies.RowStyles.Add(New RowStyle)
        Me.label1strCode = New Infragistics.Win.Misc.UltraLabel
        Me.textstrCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridsCompanies = New sCompaniesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformsCompanies.Controls.Add(Me.label1strCode, 0, 0)
        Me.layoutManagerformsCompanies.SetColumnSpan(Me.label1strCode, 1)
        Me.layoutManagerformsCompanies.SetRowSpan(Me.label1strCode, 1)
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
        Me.layoutManagerformsCompanies.Controls.Add(Me.textstrCode, 1, 0)
        Me.layoutManagerformsCompanies.SetColumnSpan(Me.textstrCode, 1)
        Me.layoutManagerformsCompanies.SetRowSpan(Me.textstrCode, 1)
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
        Me.layoutManagerformsCompanies.Controls.Add(Me.label1strName, 0, 1)
        Me.layoutManagerformsCompanies.SetColumnSpan(Me.label1strName, 1)
        Me.layoutManagerformsCompanies.SetRowSpan(Me.label1strName, 1)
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
        Me.layoutManagerformsCompanies.Controls.Add(Me.textstrName, 1, 1)
        Me.layoutManagerformsCompanies.SetColumnSpan(Me.textstrName, 1)
        Me.layoutManagerformsCompanies.SetRowSpan(Me.textstrName, 1)
        Me.textstrName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridsCompanies
        '
        Me.layoutManagerformsCompanies.Controls.Add(Me.userControlDataGridsCompanies, 0, 2)
        Me.layoutManagerformsCompanies.SetColumnSpan(Me.userControlDataGridsCompanies, 2)
        Me.layoutManagerformsCompanies.SetRowSpan(Me.userControlDataGridsCompanies, 1)
        Me.userControlDataGridsCompanies.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridsCompanies.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridsCompanies.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformsCompanies)
        '
        'userControlDataGridsCompanies
        '
        Me.userControlDataGridsCompanies.Name = "userControlDataGridsCompanies"
        Me.userControlDataGridsCompanies.Dock = DockStyle.Fill
        Me.userControlDataGridsCompanies.DockPadding.All = 5
        Me.userControlDataGridsCompanies.FillAtStartup = False
        Me.userControlDataGridsCompanies.TabIndex = 6
        Me.userControlDataGridsCompanies.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsCompanies.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridsCompanies.DataGrid
        '
        'sCompaniesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "sCompaniesWorkWith"
        Me.Text = "Work With sCompanies"
        AddHandler Me.Load, New EventHandler(AddressOf sCompaniesUserControl_Load)
        Me.layoutManagerformsCompanies.ResumeLayout(False)
        Me.layoutManagerformsCompanies.PerformLayout()
        CType(Me.textstrCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
