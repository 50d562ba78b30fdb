Imports Infragistics.Win.Misc
Imports NetAdvantage.SmartParts


Namespace SmartParts
Partial Class vwDiscrepancyUserControl
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer
    Private ultraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Private ultraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    Private layoutManagerformeaDiscrepancy As System.Windows.Forms.TableLayoutPanel

    Protected WithEvents label1intLocationID As UltraLabel
    Protected WithEvents textintLocationID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Protected WithEvents label1strDiscrepancyAssetNo As UltraLabel
    Protected WithEvents textstrDiscrepancyAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents label1strStatusDescription As UltraLabel
    Protected WithEvents textstrStatusDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents userControlDataGridvwDiscrepancy As vwDiscrepancyUserDataGrid

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As New System.Resources.ResourceManager(GetType(vwDiscrepancyUserControl))

        Me.layoutManagerformeaDiscrepancy = New System.Windows.Forms.TableLayoutPanel

        Me.layoutManagerformeaDiscrepancy.SuspendLayout()

        Me.layoutManagerformeaDiscrepancy.AutoSize = True
        Me.layoutManagerformeaDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutManagerformeaDiscrepancy.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.layoutManagerformeaDiscrepancy.AutoScroll = False
        Me.layoutManagerformeaDiscrepancy.Location = New System.Drawing.Point(0, 0)
        Me.layoutManagerformeaDiscrepancy.Size = New System.Drawing.Size(0, 0)

        Me.layoutManagerformeaDiscrepancy.ColumnCount = 2
        Me.layoutManagerformeaDiscrepancy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutManagerformeaDiscrepancy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)

        Me.layoutManagerformeaDiscrepancy.RowCount = 4
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.layoutManagerformeaDiscrepancy.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.label1intLocationID = New Infragistics.Win.Misc.UltraLabel
        Me.textintLocationID = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.label1strDiscrepancyAssetNo = New Infragistics.Win.Misc.UltraLabel
        Me.textstrDiscrepancyAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.label1strStatusDescription = New Infragistics.Win.Misc.UltraLabel
        Me.textstrStatusDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.userControlDataGridvwDiscrepancy = New vwDiscrepancyUserDataGrid
        Me.ultraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.ultraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.textintLocationID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrDiscrepancyAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textstrStatusDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1intLocationID
        '
        Me.label1intLocationID.Name = "label1intLocationID"
        Me.label1intLocationID.TabIndex = 1
        Me.label1intLocationID.Tag = "labelintLocationID"
        Me.label1intLocationID.AutoSize = True
        Me.label1intLocationID.StyleSetName = "FieldUltraLabel"
        Me.label1intLocationID.Text = "int Location ID   :"
        Me.label1intLocationID.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1intLocationID.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1intLocationID.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1intLocationID, 0, 0)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1intLocationID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1intLocationID, 1)
        Me.label1intLocationID.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1intLocationID.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textintLocationID
        '
        Me.textintLocationID.Location = New System.Drawing.Point(0, 0)
        Me.textintLocationID.Name = "textintLocationID"
        Me.textintLocationID.Tag = "intLocationID"
        Me.textintLocationID.TabIndex = 0
        Me.textintLocationID.Size = New System.Drawing.Size(51, 22)
        Me.textintLocationID.PromptChar = CType(" ", Char)
        AddHandler Me.textintLocationID.Enter, AddressOf Me.numericEditor_Enter
        Me.textintLocationID.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        Me.textintLocationID.MaskInput = "{LOC}-nnnnn"
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.textintLocationID, 1, 0)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.textintLocationID, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.textintLocationID, 1)
        Me.textintLocationID.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textintLocationID.MinimumSize = New System.Drawing.Size(51, 22)
        '
        'label1strDiscrepancyAssetNo
        '
        Me.label1strDiscrepancyAssetNo.Name = "label1strDiscrepancyAssetNo"
        Me.label1strDiscrepancyAssetNo.TabIndex = 1
        Me.label1strDiscrepancyAssetNo.Tag = "labelstrDiscrepancyAssetNo"
        Me.label1strDiscrepancyAssetNo.AutoSize = True
        Me.label1strDiscrepancyAssetNo.StyleSetName = "FieldUltraLabel"
        Me.label1strDiscrepancyAssetNo.Text = "str Discrepancy Asset No   :"
        Me.label1strDiscrepancyAssetNo.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strDiscrepancyAssetNo.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strDiscrepancyAssetNo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1strDiscrepancyAssetNo, 0, 1)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1strDiscrepancyAssetNo, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1strDiscrepancyAssetNo, 1)
        Me.label1strDiscrepancyAssetNo.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strDiscrepancyAssetNo.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrDiscrepancyAssetNo
        '
        Me.textstrDiscrepancyAssetNo.Location = New System.Drawing.Point(0, 0)
        Me.textstrDiscrepancyAssetNo.Name = "textstrDiscrepancyAssetNo"
        Me.textstrDiscrepancyAssetNo.Tag = "strDiscrepancyAssetNo"
        Me.textstrDiscrepancyAssetNo.TabIndex = 1
        Me.textstrDiscrepancyAssetNo.Size = New System.Drawing.Size(366, 22)
        Me.textstrDiscrepancyAssetNo.MaxLength = 50
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.textstrDiscrepancyAssetNo, 1, 1)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.textstrDiscrepancyAssetNo, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.textstrDiscrepancyAssetNo, 1)
        Me.textstrDiscrepancyAssetNo.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrDiscrepancyAssetNo.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'label1strStatusDescription
        '
        Me.label1strStatusDescription.Name = "label1strStatusDescription"
        Me.label1strStatusDescription.TabIndex = 1
        Me.label1strStatusDescription.Tag = "labelstrStatusDescription"
        Me.label1strStatusDescription.AutoSize = True
        Me.label1strStatusDescription.StyleSetName = "FieldUltraLabel"
        Me.label1strStatusDescription.Text = "str Status Description :"
        Me.label1strStatusDescription.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.label1strStatusDescription.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top
        Me.label1strStatusDescription.Appearance.ForeColor = System.Drawing.Color.Black
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.label1strStatusDescription, 0, 2)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.label1strStatusDescription, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.label1strStatusDescription, 1)
        Me.label1strStatusDescription.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.label1strStatusDescription.MinimumSize = New System.Drawing.Size(0, 0)
        '
        'textstrStatusDescription
        '
        Me.textstrStatusDescription.Location = New System.Drawing.Point(0, 0)
        Me.textstrStatusDescription.Name = "textstrStatusDescription"
        Me.textstrStatusDescription.Tag = "strStatusDescription"
        Me.textstrStatusDescription.TabIndex = 2
        Me.textstrStatusDescription.Size = New System.Drawing.Size(366, 22)
        Me.textstrStatusDescription.MaxLength = 50
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.textstrStatusDescription, 1, 2)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.textstrStatusDescription, 1)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.textstrStatusDescription, 1)
        Me.textstrStatusDescription.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.textstrStatusDescription.MinimumSize = New System.Drawing.Size(366, 22)
        '
        'layoutManagerformeaDiscrepancy
        '
        Me.layoutManagerformeaDiscrepancy.Controls.Add(Me.userControlDataGridvwDiscrepancy, 0, 3)
        Me.layoutManagerformeaDiscrepancy.SetColumnSpan(Me.userControlDataGridvwDiscrepancy, 2)
        Me.layoutManagerformeaDiscrepancy.SetRowSpan(Me.userControlDataGridvwDiscrepancy, 1)
        Me.userControlDataGridvwDiscrepancy.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.userControlDataGridvwDiscrepancy.MinimumSize = New System.Drawing.Size(100, 100)
        Me.userControlDataGridvwDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'userControlDataGridvwDiscrepancy
        '
        Me.Controls.Add(Me.layoutManagerformeaDiscrepancy)

        Me.userControlDataGridvwDiscrepancy.Name = "userControlDataGridvwDiscrepancy"
        Me.userControlDataGridvwDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwDiscrepancy.DockPadding.All = 5
        Me.userControlDataGridvwDiscrepancy.FillAtStartup = False
        Me.userControlDataGridvwDiscrepancy.TabIndex = 6
        Me.userControlDataGridvwDiscrepancy.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwDiscrepancy.Size = New System.Drawing.Size(645, 350)
        Me.ultraGridPrintDocument1.Grid = Me.userControlDataGridvwDiscrepancy.DataGrid

        '
        'vwDiscrepancyUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DockPadding.All = 5
        Me.Name = "eaDiscrepancyWorkWith"
        Me.Text = "Work With eaDiscrepancy"
        AddHandler MyBase.Load, AddressOf Me.vwDiscrepancyUserControl_Load
        Me.layoutManagerformeaDiscrepancy.ResumeLayout(False)
        Me.layoutManagerformeaDiscrepancy.PerformLayout()
        CType(Me.textintLocationID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrDiscrepancyAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textstrStatusDescription, System.ComponentModel.ISupportInitialize).EndInit()

        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
