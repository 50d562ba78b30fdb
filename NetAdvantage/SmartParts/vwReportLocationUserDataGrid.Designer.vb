Option Strict Off
Option Explicit On

Namespace SmartParts
Partial Class vwReportLocationUserDataGrid
	Inherits System.Windows.Forms.UserControl
	
    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
	
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.userControlDataGridvwReportLocation = New NetAdvantage.Controls.vwReportLocationDataGrid
        CType(Me.userControlDataGridvwReportLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim eaLocation_Band As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaLocation", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteDescription")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationDescription")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationIsActive")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteIsActive")
        Me.SuspendLayout()
        '
        'userControlDataGridvwReportLocation
        '
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.vwReportLocationSiteDescriptionDescription
        UltraGridColumn1.Width = 296
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance6
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.vwReportLocationLocationDescriptionDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance7
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.vwReportLocationLocationIsActiveDescription
        UltraGridColumn3.Width = 142
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance8
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = StringResources.vwReportLocationSiteIsActiveDescription
        UltraGridColumn4.Width = 79
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance9
        eaLocation_Band.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 0
        eaLocation_Band.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 1
        eaLocation_Band.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 2
        eaLocation_Band.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 3
        Me.userControlDataGridvwReportLocation.Visible = True
        Me.userControlDataGridvwReportLocation.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportLocation.Name = "userControlDataGridvwReportLocation"
        Me.userControlDataGridvwReportLocation.Tag = "eaLocation"
        Me.userControlDataGridvwReportLocation.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwReportLocation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwReportLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportLocation.FillAtStartup = False
        Me.userControlDataGridvwReportLocation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwReportLocation.InitializeRow, AddressOf Me.vwReportLocationUserDataGrid_InitializeRow
        Me.userControlDataGridvwReportLocation.DisplayLayout.BandsSerializer.Add(eaLocation_Band)
        '
        'vwReportLocationUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportLocation})
        Me.Name = "vwReportLocationUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwReportLocationUserDataGrid_Load
        CType(Me.userControlDataGridvwReportLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private userControlDataGridvwReportLocation As NetAdvantage.Controls.vwReportLocationDataGrid
End Class
End Namespace
