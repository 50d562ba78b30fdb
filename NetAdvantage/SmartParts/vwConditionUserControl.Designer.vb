Namespace SmartParts
Partial Class vwConditionUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1strDescription As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1boolIsActive As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkboolIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwCondition As vwConditionUserDataGrid
    Private layoutManagerformvwCondition As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwConditionUserControl))
        Me.layoutManagerformvwCondition = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwCondition.SuspendLayout()
        Me.layoutManagerformvwCondition.AutoSize = True
        Me.layoutManagerformvwCondition.Dock = DockStyle.Fill
        Me.layoutManagerformvwCondition.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwCondition.AutoScroll = False
        Me.layoutManagerformvwCondition.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwCondition.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwCondition.ColumnCount = 2
        Me.layoutManagerformvwCondition.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCondition.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwCondition.RowCount = 3
        Me.layoutManagerformvwCondition.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCondition.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwCondition.RowStyles.Add(New RowStyle)
        Me.label1strDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1boolIsActive = New Infragistics.Win.Misc.UltraLabel
        Me.checkboolIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridvwCondition = New vwConditionUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkboolIsActive, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutManagerformvwCondition.Controls.Add(Me.label1strDescription, 0, 0)
        Me.layoutManagerformvwCondition.SetColumnSpan(Me.label1strDescription, 1)
        Me.layoutManagerformvwCondition.SetRowSpan(Me.label1strDescription, 1)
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
        Me.layoutManagerformvwCondition.Controls.Add(Me.textstrDescription, 1, 0)
        Me.layoutManagerformvwCondition.SetColumnSpan(Me.textstrDescription, 1)
        Me.layoutManagerformvwCondition.SetRowSpan(Me.textstrDescription, 1)
        Me.textstrDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1boolIsActive
        '
        Me.label1boolIsActive.Name = "label1boolIsActive"
        Me.label1boolIsActive.TabIndex = 3
        Me.label1boolIsActive.Tag = "labelboolIsActive"
        Me.label1boolIsActive.AutoSize = True
        Me.label1boolIsActive.StyleSetName = "FieldUltraLabel"
        Me.label1boolIsActive.Text = "bool Is Active :"
        Me.label1boolIsActive.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1boolIsActive.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1boolIsActive.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwCondition.Controls.Add(Me.label1boolIsActive, 0, 1)
        Me.layoutManagerformvwCondition.SetColumnSpan(Me.label1boolIsActive, 1)
        Me.layoutManagerformvwCondition.SetRowSpan(Me.label1boolIsActive, 1)
        Me.label1boolIsActive.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1boolIsActive.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'checkboolIsActive
        '
        Me.checkboolIsActive.Location = New System.Drawing.Point(0, 0)
        Me.checkboolIsActive.Name = "checkboolIsActive"
        Me.checkboolIsActive.Tag = "boolIsActive"
        Me.checkboolIsActive.TabIndex = 2
        Me.checkboolIsActive.Size = New System.Drawing.Size(13, 13)
        Me.layoutManagerformvwCondition.Controls.Add(Me.checkboolIsActive, 1, 1)
        Me.layoutManagerformvwCondition.SetColumnSpan(Me.checkboolIsActive, 1)
        Me.layoutManagerformvwCondition.SetRowSpan(Me.checkboolIsActive, 1)
        Me.checkboolIsActive.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkboolIsActive.MinimumSize = New System.Drawing.Size(13, 13)
        '
        'userControlDataGridvwCondition
        '
        Me.layoutManagerformvwCondition.Controls.Add(Me.userControlDataGridvwCondition, 0, 2)
        Me.layoutManagerformvwCondition.SetColumnSpan(Me.userControlDataGridvwCondition, 2)
        Me.layoutManagerformvwCondition.SetRowSpan(Me.userControlDataGridvwCondition, 1)
        Me.userControlDataGridvwCondition.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwCondition.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwCondition.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwCondition)
        '
        'userControlDataGridvwCondition
        '
        Me.userControlDataGridvwCondition.Name = "userControlDataGridvwCondition"
        Me.userControlDataGridvwCondition.Dock = DockStyle.Fill
        Me.userControlDataGridvwCondition.DockPadding.All = 5
        Me.userControlDataGridvwCondition.FillAtStartup = False
        Me.userControlDataGridvwCondition.TabIndex = 6
        Me.userControlDataGridvwCondition.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCondition.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwCondition.DataGrid
        '
        'vwConditionUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwConditionWorkWith"
        Me.Text = "Work With vwCondition"
        AddHandler Me.Load, New EventHandler(AddressOf vwConditionUserControl_Load)
        Me.layoutManagerformvwCondition.ResumeLayout(False)
        Me.layoutManagerformvwCondition.PerformLayout()
        CType(Me.textstrDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkboolIsActive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
