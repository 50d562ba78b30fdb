Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwReportAuditByAssetUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwReportAuditByAssetUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwReportAuditByAsset As NetAdvantage.Controls.vwReportAuditByAssetDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwReportAuditByAsset = New NetAdvantage.Controls.vwReportAuditByAssetDataGrid()
			CType(Me.userControlDataGridvwReportAuditByAsset, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwReportAuditByAssetChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwReportAuditByAssetTransactionDateDescription
			UltraGridColumn1.Width = 149
			UltraGridColumn1.MaxValue = System.DateTime.MaxValue
			UltraGridColumn1.MinValue = System.DateTime.MinValue
			UltraGridColumn1.Format = "d"
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwReportAuditByAssetAssetNoDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwReportAuditByAssetTransactionCommentsDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			vwReportAuditByAssetChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwReportAuditByAssetChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwReportAuditByAssetChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			Me.userControlDataGridvwReportAuditByAsset.Visible = True
			Me.userControlDataGridvwReportAuditByAsset.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwReportAuditByAsset.Name = "userControlDataGridvwReportAuditByAsset"
			Me.userControlDataGridvwReportAuditByAsset.Tag = "eaTransaction"
			Me.userControlDataGridvwReportAuditByAsset.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwReportAuditByAsset.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwReportAuditByAsset.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwReportAuditByAsset.FillAtStartup = False
			Me.userControlDataGridvwReportAuditByAsset.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwReportAuditByAsset.InitializeRow, AddressOf Me.vwReportAuditByAssetUserDataGrid_InitializeRow
			Me.userControlDataGridvwReportAuditByAsset.DisplayLayout.BandsSerializer.Add(vwReportAuditByAssetChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportAuditByAsset})
			Me.Name = "vwReportAuditByAssetUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwReportAuditByAssetUserDataGrid_Load
			CType(Me.userControlDataGridvwReportAuditByAsset, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
