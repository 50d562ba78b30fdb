Option Strict Off
Option Explicit On 


Namespace SmartParts
Partial Class vwReportAuditBySiteAndLocationUserDataGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.userControlDataGridvwReportAuditBySiteAndLocation = New NetAdvantage.Controls.vwReportAuditBySiteAndLocationDataGrid()
        CType(Me.userControlDataGridvwReportAuditBySiteAndLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
        Dim UltraGridColumn1_1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim UltraGridColumn2_1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserName")
        Dim Appearance3_1 As Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
        Dim Appearance4 As Infragistics.Win.Appearance
        Me.SuspendLayout()
        Appearance3_1 = New Infragistics.Win.Appearance()
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.vwReportAuditBySiteAndLocationTransactionDateDescription
        UltraGridColumn1.Width = 128
        UltraGridColumn1.MinValue = System.DateTime.MinValue
        UltraGridColumn1.MaxValue = System.DateTime.MaxValue
        UltraGridColumn1.Format = "d"
        UltraGridColumn1.CellAppearance = Appearance3_1
        Appearance2 = New Infragistics.Win.Appearance()
        UltraGridColumn1_1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1_1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1_1.Header.Caption = StringResources.vwReportAuditBySiteAndLocationAssetNoDescription
        UltraGridColumn1_1.Width = 296
        UltraGridColumn1_1.Format = ""
        UltraGridColumn1_1.CellAppearance = Appearance2
        Dim Appearance5 As Infragistics.Win.Appearance
        Appearance5 = New Infragistics.Win.Appearance()
        UltraGridColumn2_1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2_1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2_1.Header.Caption = StringResources.vwReportAuditBySiteAndLocationUserNameDescription
        UltraGridColumn2_1.Width = 296
        UltraGridColumn2_1.Format = ""
        UltraGridColumn2_1.CellAppearance = Appearance5
        Appearance4 = New Infragistics.Win.Appearance()
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.vwReportAuditBySiteAndLocationTransactionCommentsDescription
        UltraGridColumn3.Width = 296
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance4
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn1_1)
        UltraGridColumn1_1.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn2_1)
        UltraGridColumn2_1.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 3
        Me.userControlDataGridvwReportAuditBySiteAndLocation.Visible = True
        Me.userControlDataGridvwReportAuditBySiteAndLocation.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportAuditBySiteAndLocation.Name = "userControlDataGridvwReportAuditBySiteAndLocation"
        Me.userControlDataGridvwReportAuditBySiteAndLocation.Tag = "eaTransaction"
        Me.userControlDataGridvwReportAuditBySiteAndLocation.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwReportAuditBySiteAndLocation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwReportAuditBySiteAndLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportAuditBySiteAndLocation.FillAtStartup = False
        Me.userControlDataGridvwReportAuditBySiteAndLocation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwReportAuditBySiteAndLocation.InitializeRow, AddressOf Me.vwReportAuditBySiteAndLocationUserDataGrid_InitializeRow
        '
        'userControlDataGridvwReportAuditBySiteAndLocation.DisplayLayout
        '
        Me.userControlDataGridvwReportAuditBySiteAndLocation.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportAuditBySiteAndLocation})
        Me.Name = "vwReportAuditBySiteAndLocationUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwReportAuditBySiteAndLocationUserDataGrid_Load
        CType(Me.userControlDataGridvwReportAuditBySiteAndLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private userControlDataGridvwReportAuditBySiteAndLocation As NetAdvantage.Controls.vwReportAuditBySiteAndLocationDataGrid
End Class
End Namespace
