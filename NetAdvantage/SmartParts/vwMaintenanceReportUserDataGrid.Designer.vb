Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwMaintenanceReportUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwMaintenanceReportUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwMaintenanceReport As NetAdvantage.Controls.vwMaintenanceReportDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwMaintenanceReport = New NetAdvantage.Controls.vwMaintenanceReportDataGrid()
			CType(Me.userControlDataGridvwMaintenanceReport, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwMaintenanceReportChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsMaintained")
			Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNextMaintenance")
			Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwMaintenanceReportAssetNoDescription
			UltraGridColumn1.Width = 296
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwMaintenanceReportAssetSerialNoDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwMaintenanceReportAssetTypeDescriptionDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwMaintenanceReportConditionDescriptionDescription
			UltraGridColumn4.Width = 296
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn5.Header.Caption = StringResources.vwMaintenanceReportAssetIsMaintainedDescription
			UltraGridColumn5.Width = 135
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance5
			Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn6.Header.Caption = StringResources.vwMaintenanceReportAssetNextMaintenanceDescription
			UltraGridColumn6.Width = 149
			UltraGridColumn6.MaxValue = System.DateTime.MaxValue
			UltraGridColumn6.MinValue = System.DateTime.MinValue
			UltraGridColumn6.Format = "d"
			UltraGridColumn6.CellAppearance = Appearance6
			Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn7.Header.Caption = StringResources.vwMaintenanceReportAssetIsDisposedDescription
			UltraGridColumn7.Width = 135
			UltraGridColumn7.Format = ""
			UltraGridColumn7.CellAppearance = Appearance7
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 4
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn6)
			UltraGridColumn6.Header.VisiblePosition = 5
			vwMaintenanceReportChildBand1.Columns.Add(UltraGridColumn7)
			UltraGridColumn7.Header.VisiblePosition = 6
			Me.userControlDataGridvwMaintenanceReport.Visible = True
			Me.userControlDataGridvwMaintenanceReport.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwMaintenanceReport.Name = "userControlDataGridvwMaintenanceReport"
			Me.userControlDataGridvwMaintenanceReport.Tag = "eaAsset"
			Me.userControlDataGridvwMaintenanceReport.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwMaintenanceReport.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwMaintenanceReport.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwMaintenanceReport.FillAtStartup = False
			Me.userControlDataGridvwMaintenanceReport.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwMaintenanceReport.InitializeRow, AddressOf Me.vwMaintenanceReportUserDataGrid_InitializeRow
			Me.userControlDataGridvwMaintenanceReport.DisplayLayout.BandsSerializer.Add(vwMaintenanceReportChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMaintenanceReport})
			Me.Name = "vwMaintenanceReportUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwMaintenanceReportUserDataGrid_Load
			CType(Me.userControlDataGridvwMaintenanceReport, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
