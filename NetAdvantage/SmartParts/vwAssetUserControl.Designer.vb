Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace SmartParts
Partial Class vwAssetUserControl
    Inherits System.Windows.Forms.UserControl

    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog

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
    Protected WithEvents label1strAssetNo As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textstrAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1boolIsDisposed As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents checkboolIsDisposed As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Protected WithEvents userControlDataGridvwAsset As NetAdvantage.SmartParts.vwAssetUserDataGrid
    Private layoutManagerformeaAsset As TableLayoutPanel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwAssetUserControl))
        Me.layoutManagerformeaAsset = New TableLayoutPanel
        Me.layoutManagerformeaAsset.SuspendLayout()
        CType(Me.layoutManagerformeaAsset, System.Windows.Forms.Panel).AutoSize = True
        Me.layoutManagerformeaAsset.Dock = DockStyle.Fill
        Me.layoutManagerformeaAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaAsset.AutoScroll = False
        Me.layoutManagerformeaAsset.Location = New Point(0, 0)
        Me.layoutManagerformeaAsset.Size = New Size(0, 0)
        Me.layoutManagerformeaAsset.ColumnCount = 2
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformeaAsset.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformeaAsset.RowCount = 3
        Me.layoutManagerformeaAsset.RowStyles.Add(New RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New RowStyle)
        Me.layoutManagerformeaAsset.RowStyles.Add(New RowStyle)
        Me.label1strAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textstrAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1boolIsDisposed = New Infragistics.Win.Misc.UltraLabel
        Me.checkboolIsDisposed = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.userControlDataGridvwAsset = New NetAdvantage.SmartParts.vwAssetUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1strAssetNo
        '
        Me.label1strAssetNo.Name = "label1strAssetNo"
        Me.label1strAssetNo.TabIndex = 1
        Me.label1strAssetNo.Tag = "labelstrAssetNo"
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1strAssetNo, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Text = "str Asset No     :"
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strAssetNo.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left), AnchorStyles)
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(CType(Me.label1strAssetNo, Control), 0, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(CType(Me.label1strAssetNo, Control), 1)
        Me.layoutManagerformeaAsset.SetRowSpan(CType(Me.label1strAssetNo, Control), 1)
        Me.label1strAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strAssetNo.MinimumSize = New Size(0, 0)
        '
        'textstrAssetNo
        '
        Me.textstrAssetNo.Location = New Point(0, 0)
        Me.textstrAssetNo.Name = "textstrAssetNo"
        Me.textstrAssetNo.Tag = "strAssetNo"
        Me.textstrAssetNo.TabIndex = 0
        Me.textstrAssetNo.Size = New Size(366, 22)
        Me.textstrAssetNo.MaxLength = 50
        Me.layoutManagerformeaAsset.Controls.Add(CType(Me.textstrAssetNo, Control), 1, 0)
        Me.layoutManagerformeaAsset.SetColumnSpan(CType(Me.textstrAssetNo, Control), 1)
        Me.layoutManagerformeaAsset.SetRowSpan(CType(Me.textstrAssetNo, Control), 1)
        Me.textstrAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrAssetNo.MinimumSize = New Size(366, 22)
        '
        'label1boolIsDisposed
        '
        Me.label1boolIsDisposed.Name = "label1boolIsDisposed"
        Me.label1boolIsDisposed.TabIndex = 1
        Me.label1boolIsDisposed.Tag = "labelboolIsDisposed"
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        CType(Me.label1boolIsDisposed, Infragistics.Win.UltraControlBase).StyleSetName = "FieldUltraLabel"
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Text = "bool Is Disposed   :"
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1boolIsDisposed.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left), AnchorStyles)
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaAsset.Controls.Add(CType(Me.label1boolIsDisposed, Control), 0, 1)
        Me.layoutManagerformeaAsset.SetColumnSpan(CType(Me.label1boolIsDisposed, Control), 1)
        Me.layoutManagerformeaAsset.SetRowSpan(CType(Me.label1boolIsDisposed, Control), 1)
        Me.label1boolIsDisposed.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1boolIsDisposed.MinimumSize = New Size(0, 0)
        '
        'checkboolIsDisposed
        '
        Me.checkboolIsDisposed.Location = New Point(0, 0)
        Me.checkboolIsDisposed.Name = "checkboolIsDisposed"
        Me.checkboolIsDisposed.Tag = "boolIsDisposed"
        Me.checkboolIsDisposed.TabIndex = 1
        Me.checkboolIsDisposed.Size = New Size(13, 13)
        Me.layoutManagerformeaAsset.Controls.Add(CType(Me.checkboolIsDisposed, Control), 1, 1)
        Me.layoutManagerformeaAsset.SetColumnSpan(CType(Me.checkboolIsDisposed, Control), 1)
        Me.layoutManagerformeaAsset.SetRowSpan(CType(Me.checkboolIsDisposed, Control), 1)
        Me.checkboolIsDisposed.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.checkboolIsDisposed.MinimumSize = New Size(13, 13)
        '
        'layoutManagerformeaAsset
        '
        Me.layoutManagerformeaAsset.Controls.Add(CType(Me.userControlDataGridvwAsset, Control), 0, 2)
        Me.layoutManagerformeaAsset.SetColumnSpan(CType(Me.userControlDataGridvwAsset, Control), 2)
        Me.layoutManagerformeaAsset.SetRowSpan(CType(Me.userControlDataGridvwAsset, Control), 1)
        Me.userControlDataGridvwAsset.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwAsset.MinimumSize = New Size(100, 100)
        Me.userControlDataGridvwAsset.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaAsset)
        '
        'userControlDataGridvwAsset
        '
        Me.userControlDataGridvwAsset.Name = "userControlDataGridvwAsset"
        Me.userControlDataGridvwAsset.Dock = DockStyle.Fill
        Me.userControlDataGridvwAsset.DockPadding.All = 5
        Me.userControlDataGridvwAsset.FillAtStartup = False
        Me.userControlDataGridvwAsset.TabIndex = 6
        Me.userControlDataGridvwAsset.Location = New Point(0, 0)
        Me.userControlDataGridvwAsset.Size = New Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwAsset.DataGrid
        '
        'vwAssetUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaAssetWorkWith"
        Me.Text = "Work With eaAsset"
        AddHandler Me.Load, AddressOf Me.vwAssetUserControl_Load
        Me.layoutManagerformeaAsset.ResumeLayout(False)
        Me.layoutManagerformeaAsset.PerformLayout()
        CType(Me.textstrAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
