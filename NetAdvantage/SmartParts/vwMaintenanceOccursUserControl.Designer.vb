Namespace SmartParts
Partial Class vwMaintenanceOccursUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwMaintenanceOccurs As vwMaintenanceOccursUserDataGrid
    Private layoutManagerformvwMaintenanceOccurs As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwMaintenanceOccursUserControl))
        Me.layoutManagerformvwMaintenanceOccurs = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwMaintenanceOccurs.SuspendLayout()
        Me.layoutManagerformvwMaintenanceOccurs.AutoSize = True
        Me.layoutManagerformvwMaintenanceOccurs.Dock = DockStyle.Fill
        Me.layoutManagerformvwMaintenanceOccurs.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwMaintenanceOccurs.AutoScroll = False
        Me.layoutManagerformvwMaintenanceOccurs.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwMaintenanceOccurs.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwMaintenanceOccurs.ColumnCount = 2
        Me.layoutManagerformvwMaintenanceOccurs.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwMaintenanceOccurs.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwMaintenanceOccurs.RowCount = 2
        Me.layoutManagerformvwMaintenanceOccurs.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwMaintenanceOccurs.RowStyles.Add(New RowStyle)
        Me.label1strDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwMaintenanceOccurs = New vwMaintenanceOccursUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strDescription
        '
        Me.label1strDescription.Name = "label1strDescription"
        Me.label1strDescription.TabIndex = 1
        Me.label1strDescription.Tag = "labelstrDescription"
        Me.label1strDescription.AutoSize = True
        Me.label1strDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strDescription.Text = "str Description :"
        Me.label1strDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1strDescription.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwMaintenanceOccurs.Controls.Add(Me.label1strDescription, 0, 0)
        Me.layoutManagerformvwMaintenanceOccurs.SetColumnSpan(Me.label1strDescription, 1)
        Me.layoutManagerformvwMaintenanceOccurs.SetRowSpan(Me.label1strDescription, 1)
        Me.label1strDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrDescription
        '
        Me.textstrDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrDescription.Name = "textstrDescription"
        Me.textstrDescription.Tag = "strDescription"
        Me.textstrDescription.TabIndex = 0
        Me.textstrDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrDescription.MaxLength = 50
        Me.layoutManagerformvwMaintenanceOccurs.Controls.Add(Me.textstrDescription, 1, 0)
        Me.layoutManagerformvwMaintenanceOccurs.SetColumnSpan(Me.textstrDescription, 1)
        Me.layoutManagerformvwMaintenanceOccurs.SetRowSpan(Me.textstrDescription, 1)
        Me.textstrDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'userControlDataGridvwMaintenanceOccurs
        '
        Me.layoutManagerformvwMaintenanceOccurs.Controls.Add(Me.userControlDataGridvwMaintenanceOccurs, 0, 1)
        Me.layoutManagerformvwMaintenanceOccurs.SetColumnSpan(Me.userControlDataGridvwMaintenanceOccurs, 2)
        Me.layoutManagerformvwMaintenanceOccurs.SetRowSpan(Me.userControlDataGridvwMaintenanceOccurs, 1)
        Me.userControlDataGridvwMaintenanceOccurs.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwMaintenanceOccurs.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwMaintenanceOccurs.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwMaintenanceOccurs)
        '
        'userControlDataGridvwMaintenanceOccurs
        '
        Me.userControlDataGridvwMaintenanceOccurs.Name = "userControlDataGridvwMaintenanceOccurs"
        Me.userControlDataGridvwMaintenanceOccurs.Dock = DockStyle.Fill
        Me.userControlDataGridvwMaintenanceOccurs.DockPadding.All = 5
        Me.userControlDataGridvwMaintenanceOccurs.FillAtStartup = False
        Me.userControlDataGridvwMaintenanceOccurs.TabIndex = 4
        Me.userControlDataGridvwMaintenanceOccurs.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMaintenanceOccurs.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwMaintenanceOccurs.DataGrid
        '
        'vwMaintenanceOccursUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwMaintenanceOccursWorkWith"
        Me.Text = "Work With vwMaintenanceOccurs"
        AddHandler Me.Load, New EventHandler(AddressOf vwMaintenanceOccursUserControl_Load)
        Me.layoutManagerformvwMaintenanceOccurs.ResumeLayout(False)
        Me.layoutManagerformvwMaintenanceOccurs.PerformLayout()
        CType(Me.textstrDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
