Option Strict On
Option Explicit On

Namespace SmartParts
Partial Class vwTransactionByTypeUserControl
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwTransactionByTypeUserControl))
        Me.layoutManagerformeaTransaction = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutManagerformeaTransaction.SuspendLayout()
        '
        'layoutManagerformeaTransaction
        '
        Me.layoutManagerformeaTransaction.AutoSize = True
        Me.layoutManagerformeaTransaction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaTransaction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaTransaction.AutoScroll = False
        Me.layoutManagerformeaTransaction.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaTransaction.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformeaTransaction.ColumnCount = 2
        Me.layoutManagerformeaTransaction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaTransaction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutManagerformeaTransaction.RowCount = 3
        Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutManagerformeaTransaction.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.label1intTransactionTypeID = New Infragistics.Win.Misc.UltraLabel()
        Me.textintTransactionTypeID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.label1intAssetID = New Infragistics.Win.Misc.UltraLabel()
        Me.textintAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.userControlDataGridvwTransactionByType = New vwTransactionByTypeUserDataGrid()
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintTransactionTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textintAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intTransactionTypeID
        '
         Me.label1intTransactionTypeID.Name = "label1intTransactionTypeID"
         Me.label1intTransactionTypeID.TabIndex = 1
         Me.label1intTransactionTypeID.Tag = "labelintTransactionTypeID"
         Me.label1intTransactionTypeID.AutoSize = True
         Me.label1intTransactionTypeID.StyleSetName = "FieldUltraLabel"
         Me.label1intTransactionTypeID.Text = "int Transaction Type ID    :"
         Me.label1intTransactionTypeID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
         Me.label1intTransactionTypeID.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
         Me.label1intTransactionTypeID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaTransaction.Controls.Add(Me.label1intTransactionTypeID, 0, 0)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1intTransactionTypeID, 1)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1intTransactionTypeID, 1)
        Me.label1intTransactionTypeID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intTransactionTypeID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintTransactionTypeID
        '
         Me.textintTransactionTypeID.Location = New System.Drawing.Point(0, 0)
         Me.textintTransactionTypeID.Name = "textintTransactionTypeID"
         Me.textintTransactionTypeID.Tag = "intTransactionTypeID"
         Me.textintTransactionTypeID.TabIndex = 0
         Me.textintTransactionTypeID.Size = New System.Drawing.Size(51, 22)
         Me.textintTransactionTypeID.PromptChar = " "c
         AddHandler Me.textintTransactionTypeID.Enter, AddressOf Me.numericEditor_Enter
         Me.textintTransactionTypeID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
         Me.textintTransactionTypeID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaTransaction.Controls.Add(Me.textintTransactionTypeID, 1, 0)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textintTransactionTypeID, 1)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.textintTransactionTypeID, 1)
        Me.textintTransactionTypeID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintTransactionTypeID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'label1intAssetID
        '
         Me.label1intAssetID.Name = "label1intAssetID"
         Me.label1intAssetID.TabIndex = 1
         Me.label1intAssetID.Tag = "labelintAssetID"
         Me.label1intAssetID.AutoSize = True
         Me.label1intAssetID.StyleSetName = "FieldUltraLabel"
         Me.label1intAssetID.Text = "int Asset ID   :"
         Me.label1intAssetID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
         Me.label1intAssetID.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
         Me.label1intAssetID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaTransaction.Controls.Add(Me.label1intAssetID, 0, 1)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.label1intAssetID, 1)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.label1intAssetID, 1)
        Me.label1intAssetID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intAssetID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintAssetID
        '
         Me.textintAssetID.Location = New System.Drawing.Point(0, 0)
         Me.textintAssetID.Name = "textintAssetID"
         Me.textintAssetID.Tag = "intAssetID"
         Me.textintAssetID.TabIndex = 1
         Me.textintAssetID.Size = New System.Drawing.Size(51, 22)
         Me.textintAssetID.PromptChar = " "c
         AddHandler Me.textintAssetID.Enter, AddressOf Me.numericEditor_Enter
         Me.textintAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
         Me.textintAssetID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaTransaction.Controls.Add(Me.textintAssetID, 1, 1)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.textintAssetID, 1)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.textintAssetID, 1)
        Me.textintAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintAssetID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwTransactionByType
        '
        Me.layoutManagerformeaTransaction.Controls.Add(Me.userControlDataGridvwTransactionByType, 0, 2)
        Me.layoutManagerformeaTransaction.SetColumnSpan(Me.userControlDataGridvwTransactionByType, 2)
        Me.layoutManagerformeaTransaction.SetRowSpan(Me.userControlDataGridvwTransactionByType, 1)
        Me.userControlDataGridvwTransactionByType.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwTransactionByType.MinimumSize = New System.Drawing.Size(100, 100)
         Me.userControlDataGridvwTransactionByType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformeaTransaction)
         Me.userControlDataGridvwTransactionByType.Name = "userControlDataGridvwTransactionByType"
         Me.userControlDataGridvwTransactionByType.Dock = System.Windows.Forms.DockStyle.Fill
         Me.userControlDataGridvwTransactionByType.DockPadding.All = 5
         Me.userControlDataGridvwTransactionByType.FillAtStartup = False
         Me.userControlDataGridvwTransactionByType.TabIndex = 6
         Me.userControlDataGridvwTransactionByType.Location = New System.Drawing.Point(0, 0)
         Me.userControlDataGridvwTransactionByType.Size = New System.Drawing.Size(645, 350)
        '
        'ultraGridPrintDocument1
        '
         Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwTransactionByType.DataGrid
        '
        'vwTransactionByTypeUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaTransactionWorkWith"
        Me.Text = "Work With eaTransaction"
        AddHandler Load, AddressOf Me.vwTransactionByTypeUserControl_Load
        Me.layoutManagerformeaTransaction.ResumeLayout(False)
        Me.layoutManagerformeaTransaction.PerformLayout()
        CType(Me.textintTransactionTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textintAssetID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents label1intTransactionTypeID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintTransactionTypeID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1intAssetID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwTransactionByType As NetAdvantage.SmartParts.vwTransactionByTypeUserDataGrid
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
#Region "Class Member Declarations"

    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private layoutManagerformeaTransaction As System.Windows.Forms.TableLayoutPanel
#End Region
End Class
End Namespace
