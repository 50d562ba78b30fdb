Namespace SmartParts
Partial Class vwAuditReportUserDataGrid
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
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwAuditReport = New NetAdvantage.Controls.vwAuditReportDataGrid
        CType(Me.userControlDataGridvwAuditReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim evwAuditReportTransaction_vwAuditReportBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
        Dim evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn_appearance As Infragistics.Win.Appearance
        Dim eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn_appearance As Infragistics.Win.Appearance
        Dim eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        Dim eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn_appearance As Infragistics.Win.Appearance
        Dim eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
        Dim eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn_appearance As Infragistics.Win.Appearance
        Dim evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeID")
        Me.SuspendLayout()
        '
        'evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn
        '
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn_appearance = New Infragistics.Win.Appearance
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.Header.Caption = StringResources.vwAuditReportAssetNoDescription
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.Width = 296
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.Format = ""
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.CellAppearance = evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn_appearance
        '
        'eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn
        '
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn_appearance = New Infragistics.Win.Appearance
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.Header.Caption = StringResources.vwAuditReportAssetTypeDescriptionDescription
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.Width = 296
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.Format = ""
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.CellAppearance = eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn_appearance
        '
        'eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn
        '
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn_appearance = New Infragistics.Win.Appearance
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.Header.Caption = StringResources.vwAuditReportAssetSerialNoDescription
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.Width = 296
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.Format = ""
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.CellAppearance = eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn_appearance
        '
        'eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn
        '
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn_appearance = New Infragistics.Win.Appearance
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.Header.Caption = StringResources.vwAuditReportTransactionDateDescription
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.Width = 128
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.MinValue = System.DateTime.MinValue
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.MaxValue = System.DateTime.MaxValue
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.Format = "d"
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.CellAppearance = eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn_appearance
        '
        'evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumnMaskColumn
        '
        Dim evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.Header.Caption = StringResources.vwAuditReportTransactionTypeIDDescription
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.Width = 146
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn_CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.Format = ""
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.CellAppearance = evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn_CellAppearance
        evwAuditReportTransaction_vwAuditReportBand.Columns.Add(evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn)
        evwAuditReportTransaction_vwAuditReportBand_AssetNoDescriptionColumn.Header.VisiblePosition = 0
        evwAuditReportTransaction_vwAuditReportBand.Columns.Add(eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn)
        eaTransaction_vwAuditReportBand_AssetTypeDescriptionDescriptionColumn.Header.VisiblePosition = 1
        evwAuditReportTransaction_vwAuditReportBand.Columns.Add(eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn)
        eaTransaction_vwAuditReportBand_AssetSerialNoDescriptionColumn.Header.VisiblePosition = 2
        evwAuditReportTransaction_vwAuditReportBand.Columns.Add(eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn)
        eaTransaction_vwAuditReportBand_TransactionDateDescriptionColumn.Header.VisiblePosition = 3
        evwAuditReportTransaction_vwAuditReportBand.Columns.Add(evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn)
        evwAuditReportTransaction_vwAuditReportBand_TransactionTypeCodeColumn.Header.VisiblePosition = 4
        Me.userControlDataGridvwAuditReport.Visible = True
        Me.userControlDataGridvwAuditReport.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAuditReport.Name = "userControlDataGridvwAuditReport"
        Me.userControlDataGridvwAuditReport.Tag = "eaTransaction"
        Me.userControlDataGridvwAuditReport.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwAuditReport.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwAuditReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwAuditReport.FillAtStartup = False
        Me.userControlDataGridvwAuditReport.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwAuditReport.InitializeRow, AddressOf Me.vwAuditReportUserDataGrid_InitializeRow
        Me.userControlDataGridvwAuditReport.DisplayLayout.BandsSerializer.Add(evwAuditReportTransaction_vwAuditReportBand)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAuditReport})
        Me.Name = "vwAuditReportUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwAuditReportUserDataGrid_Load
        CType(Me.userControlDataGridvwAuditReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private userControlDataGridvwAuditReport As NetAdvantage.Controls.vwAuditReportDataGrid

End Class
End Namespace
