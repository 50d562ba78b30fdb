Namespace SmartParts
Partial Class vwTransactionTypesUserControl

#Region " Windows Form Designer generated code "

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwTransactionTypesUserControl))
        Me.layoutManagerformeaTransactionTypes = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformeaTransactionTypes.SuspendLayout()
        CType(Me.layoutManagerformeaTransactionTypes, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaTransactionTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaTransactionTypes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaTransactionTypes.AutoScroll = False
        Me.layoutManagerformeaTransactionTypes.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaTransactionTypes.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaTransactionTypes.ColumnCount = 2
        Me.layoutManagerformeaTransactionTypes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaTransactionTypes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaTransactionTypes.RowCount = 2
        Me.layoutManagerformeaTransactionTypes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaTransactionTypes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1strTypeDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrTypeDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwTransactionTypes = New vwTransactionTypesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrTypeDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strTypeDescription
        '
        Me.label1strTypeDescription.Name = "label1strTypeDescription"
        Me.label1strTypeDescription.TabIndex = 1
        Me.label1strTypeDescription.Tag = "labelstrTypeDescription"
        Me.label1strTypeDescription.AutoSize = True
        Me.label1strTypeDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strTypeDescription.Text = "str Type Description  :"
        Me.label1strTypeDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strTypeDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strTypeDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.label1strTypeDescription, 0, 0)
        Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.label1strTypeDescription, 1)
        Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.label1strTypeDescription, 1)
        Me.label1strTypeDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strTypeDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrTypeDescription
        '
        Me.textstrTypeDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrTypeDescription.Name = "textstrTypeDescription"
        Me.textstrTypeDescription.Tag = "strTypeDescription"
        Me.textstrTypeDescription.TabIndex = 0
        Me.textstrTypeDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrTypeDescription.MaxLength = 50
        Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.textstrTypeDescription, 1, 0)
        Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.textstrTypeDescription, 1)
        Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.textstrTypeDescription, 1)
        Me.textstrTypeDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrTypeDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwTransactionTypes
        '
        Me.layoutManagerformeaTransactionTypes.Controls.Add(Me.userControlDataGridvwTransactionTypes, 0, 1)
        Me.layoutManagerformeaTransactionTypes.SetColumnSpan(Me.userControlDataGridvwTransactionTypes, 2)
        Me.layoutManagerformeaTransactionTypes.SetRowSpan(Me.userControlDataGridvwTransactionTypes, 1)
        Me.userControlDataGridvwTransactionTypes.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwTransactionTypes.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwTransactionTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaTransactionTypes)
        Me.userControlDataGridvwTransactionTypes.Name = "userControlDataGridvwTransactionTypes"
        Me.userControlDataGridvwTransactionTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwTransactionTypes.DockPadding.All = 5
        Me.userControlDataGridvwTransactionTypes.FillAtStartup = False
        Me.userControlDataGridvwTransactionTypes.TabIndex = 6
        Me.userControlDataGridvwTransactionTypes.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwTransactionTypes.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwTransactionTypes.DataGrid
        '
        'vwTransactionTypesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaTransactionTypesWorkWith"
        Me.Text = "Work With eaTransactionTypes"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwTransactionTypesUserControl_Load)
        Me.layoutManagerformeaTransactionTypes.ResumeLayout(False)
        Me.layoutManagerformeaTransactionTypes.PerformLayout()
        CType(Me.textstrTypeDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    Private layoutManagerformeaTransactionTypes As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents label1strTypeDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrTypeDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwTransactionTypes As NetAdvantage.SmartParts.vwTransactionTypesUserDataGrid

#End Region

End Class
End Namespace
