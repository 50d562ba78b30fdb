Namespace SmartParts
Partial Class vwTransactionAllTypesUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
#Region "Controls"

    Protected WithEvents label1intAssetID As Infragistics.Win.Misc.UltraLabel
    Protected WithEvents textintAssetID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents userControlDataGridvwTransactionAllTypes As vwTransactionAllTypesUserDataGrid
    Private layoutManagerformvwTransactionAllTypes As System.Windows.Forms.TableLayoutPanel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(vwTransactionAllTypesUserControl))
        Me.layoutManagerformvwTransactionAllTypes = New System.Windows.Forms.TableLayoutPanel
        Me.layoutManagerformvwTransactionAllTypes.SuspendLayout()
        Me.layoutManagerformvwTransactionAllTypes.AutoSize = True
        Me.layoutManagerformvwTransactionAllTypes.Dock = DockStyle.Fill
        Me.layoutManagerformvwTransactionAllTypes.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.layoutManagerformvwTransactionAllTypes.AutoScroll = False
        Me.layoutManagerformvwTransactionAllTypes.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformvwTransactionAllTypes.Size = New System.Drawing.Size(0, 0)
        Me.layoutManagerformvwTransactionAllTypes.ColumnCount = 2
        Me.layoutManagerformvwTransactionAllTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwTransactionAllTypes.ColumnStyles.Add(New ColumnStyle)
        Me.layoutManagerformvwTransactionAllTypes.RowCount = 2
        Me.layoutManagerformvwTransactionAllTypes.RowStyles.Add(New RowStyle)
        Me.layoutManagerformvwTransactionAllTypes.RowStyles.Add(New RowStyle)
        Me.label1intAssetID = New Infragistics.Win.Misc.UltraLabel
        Me.textintAssetID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.userControlDataGridvwTransactionAllTypes = New vwTransactionAllTypesUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintAssetID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intAssetID
        '
        Me.label1intAssetID.Name = "label1intAssetID"
        Me.label1intAssetID.TabIndex = 1
        Me.label1intAssetID.Tag = "labelintAssetID"
        Me.label1intAssetID.AutoSize = True
        Me.label1intAssetID.StyleSetName = "FieldUltraLabel"
        Me.label1intAssetID.Text = "int Asset ID :"
        Me.label1intAssetID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intAssetID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Me.label1intAssetID.Appearance.ForeColor = Color.Black
        Me.layoutManagerformvwTransactionAllTypes.Controls.Add(Me.label1intAssetID, 0, 0)
        Me.layoutManagerformvwTransactionAllTypes.SetColumnSpan(Me.label1intAssetID, 1)
        Me.layoutManagerformvwTransactionAllTypes.SetRowSpan(Me.label1intAssetID, 1)
        Me.label1intAssetID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intAssetID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintAssetID
        '
        Me.textintAssetID.Location = New System.Drawing.Point(0, 0)
        Me.textintAssetID.Name = "textintAssetID"
        Me.textintAssetID.Tag = "intAssetID"
        Me.textintAssetID.TabIndex = 0
        Me.textintAssetID.Size = New System.Drawing.Size(51, 22)
        Me.textintAssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AddHandler Me.textintAssetID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintAssetID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintAssetID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformvwTransactionAllTypes.Controls.Add(Me.textintAssetID, 1, 0)
        Me.layoutManagerformvwTransactionAllTypes.SetColumnSpan(Me.textintAssetID, 1)
        Me.layoutManagerformvwTransactionAllTypes.SetRowSpan(Me.textintAssetID, 1)
        Me.textintAssetID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintAssetID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'userControlDataGridvwTransactionAllTypes
        '
        Me.layoutManagerformvwTransactionAllTypes.Controls.Add(Me.userControlDataGridvwTransactionAllTypes, 0, 1)
        Me.layoutManagerformvwTransactionAllTypes.SetColumnSpan(Me.userControlDataGridvwTransactionAllTypes, 2)
        Me.layoutManagerformvwTransactionAllTypes.SetRowSpan(Me.userControlDataGridvwTransactionAllTypes, 1)
        Me.userControlDataGridvwTransactionAllTypes.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwTransactionAllTypes.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwTransactionAllTypes.Dock = DockStyle.Fill
        Me.Controls.Add(Me.layoutManagerformvwTransactionAllTypes)
        '
        'userControlDataGridvwTransactionAllTypes
        '
        Me.userControlDataGridvwTransactionAllTypes.Name = "userControlDataGridvwTransactionAllTypes"
        Me.userControlDataGridvwTransactionAllTypes.Dock = DockStyle.Fill
        Me.userControlDataGridvwTransactionAllTypes.DockPadding.All = 5
        Me.userControlDataGridvwTransactionAllTypes.FillAtStartup = False
        Me.userControlDataGridvwTransactionAllTypes.TabIndex = 4
        Me.userControlDataGridvwTransactionAllTypes.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwTransactionAllTypes.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwTransactionAllTypes.DataGrid
        '
        'vwTransactionAllTypesUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "vwTransactionAllTypesWorkWith"
        Me.Text = "Work With vwTransactionAllTypes"
        AddHandler Me.Load, New EventHandler(AddressOf vwTransactionAllTypesUserControl_Load)
        Me.layoutManagerformvwTransactionAllTypes.ResumeLayout(False)
        Me.layoutManagerformvwTransactionAllTypes.PerformLayout()
        CType(Me.textintAssetID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
