Namespace SmartParts
Partial Class vwStatesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strName As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwStates As vwStatesUserDataGrid
    Private layoutManagerformvwStates As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwStatesUserControl))
        Me.layoutManagerformvwStates = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwStates.SuspendLayout()
        Me.layoutManagerformvwStates.AutoSize = True
        Me.layoutManagerformvwStates.Dock = DockStyle.Fill
        Me.layoutManagerformvwStates.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwStates.AutoScroll = False
        Me.layoutManagerformvwStates.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwStates.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwStates.ColumnCount = 2
        Me.layoutManagerformvwStates.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwStates.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwStates.RowCount = 2
        Me.layoutManagerformvwStates.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwStates.RowStyles.Add(New RowStyle)
        Me.label1strName = New Infragistics.Win.Misc.UltraLabel
        Me.textstrName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwStates = New vwStatesUserDataGrid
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
        Me.layoutManagerformvwStates.Controls.Add(Me.label1strName, 0, 0)
        Me.layoutManagerformvwStates.SetColumnSpan(Me.label1strName, 1)
        Me.layoutManagerformvwStates.SetRowSpan(Me.label1strName, 1)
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
        Me.layoutManagerformvwStates.Controls.Add(Me.textstrName, 1, 0)
        Me.layoutManagerformvwStates.SetColumnSpan(Me.textstrName, 1)
        Me.layoutManagerformvwStates.SetRowSpan(Me.textstrName, 1)
        Me.textstrName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrName.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwStates
        '
        Me.layoutManagerformvwStates.Controls.Add(Me.userControlDataGridvwStates, 0, 1)
        Me.layoutManagerformvwStates.SetColumnSpan(Me.userControlDataGridvwStates, 2)
        Me.layoutManagerformvwStates.SetRowSpan(Me.userControlDataGridvwStates, 1)
        Me.userControlDataGridvwStates.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwStates.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwStates.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwStates)
        '
        'userControlDataGridvwStates
        '
        Me.userControlDataGridvwStates.Name = "userControlDataGridvwStates"
        Me.userControlDataGridvwStates.Dock = DockStyle.Fill
        Me.userControlDataGridvwStates.DockPadding.All = 5
        Me.userControlDataGridvwStates.FillAtStartup = False
        Me.userControlDataGridvwStates.TabIndex = 4
        Me.userControlDataGridvwStates.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwStates.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwStates.DataGrid
        '
        'vwStatesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwStatesWorkWith"
        Me.Text = "Work With vwStates"
        AddHandler Me.Load, New EventHandler(AddressOf vwStatesUserControl_Load)
        Me.layoutManagerformvwStates.ResumeLayout(False)
        Me.layoutManagerformvwStates.PerformLayout()
        CType(Me.textstrName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
