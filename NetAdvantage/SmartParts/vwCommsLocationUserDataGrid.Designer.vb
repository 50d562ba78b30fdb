Imports System.Drawing
Imports System.Windows.Forms

Namespace SmartParts
    Partial Class vwCommsLocationUserDataGrid
        Inherits System.Windows.Forms.UserControl

        Private components As System.ComponentModel.IContainer = Nothing
        Private userControlDataGridvwCommsLocation As NetAdvantage.Controls.vwCommsLocationDataGrid

        'UserControl overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Sub InitializeComponent()
			Me.userControlDataGridvwCommsLocation = New NetAdvantage.Controls.vwCommsLocationDataGrid
			CType(Me.userControlDataGridvwCommsLocation, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaLocation", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
			Dim Appearance23 As Infragistics.Win.Appearance
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
			Dim Appearance24 As Infragistics.Win.Appearance
			Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
			Me.SuspendLayout()
			'
			'userControlDataGridvwCommsLocation
			'
			Appearance23 = New Infragistics.Win.Appearance
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.WhenUsingStyle
			UltraGridColumn1.Header.Caption = StringResources.vwCommsLocationLocationNameDescription
			UltraGridColumn1.Width = 296
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance23
			Appearance24 = New Infragistics.Win.Appearance
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.WhenUsingStyle
			UltraGridColumn2.Header.Caption = StringResources.vwCommsLocationSiteIDDescription
			UltraGridColumn2.Width = 99
			Appearance24.TextHAlign = Infragistics.Win.HAlign.Center
			UltraGridColumn2.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance24
			Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
			UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn22.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.WhenUsingStyle
			UltraGridColumn22.Header.Caption = StringResources.vwCommsLocationSiteNameDescription
			UltraGridColumn22.Width = 296
			UltraGridColumn22.Format = ""
			UltraGridColumn22.CellAppearance = Appearance25
			Band0.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			Band0.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			Band0.Columns.Add(UltraGridColumn22)
			UltraGridColumn22.Header.VisiblePosition = 2
			Me.userControlDataGridvwCommsLocation.Visible = True
			Me.userControlDataGridvwCommsLocation.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwCommsLocation.Name = "userControlDataGridvwCommsLocation"
			Me.userControlDataGridvwCommsLocation.Tag = "eaLocation"
			Me.userControlDataGridvwCommsLocation.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwCommsLocation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
			Me.userControlDataGridvwCommsLocation.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwCommsLocation.FillAtStartup = False
			Me.userControlDataGridvwCommsLocation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwCommsLocation.InitializeRow, AddressOf Me.vwCommsLocationUserDataGrid_InitializeRow
			Me.userControlDataGridvwCommsLocation.DisplayLayout.BandsSerializer.Add(Band0)
			'
			'vwCommsLocationUserDataGrid
			'
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwCommsLocation})
			Me.Name = "vwCommsLocationUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwCommsLocationUserDataGrid_Load
			CType(Me.userControlDataGridvwCommsLocation, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

        End Sub

	End Class
End Namespace
