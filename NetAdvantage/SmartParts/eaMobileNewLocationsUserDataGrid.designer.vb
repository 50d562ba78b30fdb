Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win.Collections
Imports DeKlarit.Win.Helper
Imports ZenlaRix

Namespace SmartParts
	Partial Public Class eaMobileNewLocationsUserDataGrid
		Inherits System.Windows.Forms.UserControl
		Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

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

		Private userControlDataGrideaMobileNewLocations As eaMobileNewLocationsDataGrid

		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.  
		'Do not modify it using the code editor.
		Private Sub InitializeComponent()
			Me.userControlDataGrideaMobileNewLocations = New NetAdvantage.Controls.eaMobileNewLocationsDataGrid()
			CType(Me.userControlDataGrideaMobileNewLocations, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileNewLocations", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileNewLocationID")
			Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileNewLocationCode")
			Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
			Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			Me.SuspendLayout()
			Appearance30.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
			UltraGridColumn1.Header.Caption = StringResources.eaMobileNewLocationsMobileNewLocationIDDescription
			UltraGridColumn1.Width = 180
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance30
			UltraGridColumn1.Hidden = True
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
			UltraGridColumn5.Header.Caption = StringResources.eaMobileNewLocationsMobileNewLocationCodeDescription
			UltraGridColumn5.Width = 296
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance34
			Appearance31.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
			UltraGridColumn6.Header.Caption = StringResources.eaMobileNewLocationsSiteIDDescription
			UltraGridColumn6.Width = 99
			UltraGridColumn6.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn6.Format = ""
			UltraGridColumn6.CellAppearance = Appearance31
			UltraGridBand6.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 0
			UltraGridBand6.Columns.Add(UltraGridColumn6)
			UltraGridColumn6.Header.VisiblePosition = 1
			UltraGridBand6.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 2
			Me.userControlDataGrideaMobileNewLocations.Visible = True
			Me.userControlDataGrideaMobileNewLocations.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGrideaMobileNewLocations.Name = "userControlDataGrideaMobileNewLocations"
			Me.userControlDataGrideaMobileNewLocations.Tag = "eaMobileNewLocations"
			Me.userControlDataGrideaMobileNewLocations.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGrideaMobileNewLocations.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGrideaMobileNewLocations.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGrideaMobileNewLocations.FillAtStartup = False
			Me.userControlDataGrideaMobileNewLocations.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGrideaMobileNewLocations.InitializeRow, AddressOf Me.eaMobileNewLocationsUserDataGrid_InitializeRow
			Me.userControlDataGrideaMobileNewLocations.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileNewLocations})
			Me.Name = "eaMobileNewLocationsUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.eaMobileNewLocationsUserDataGrid_Load
			CType(Me.userControlDataGrideaMobileNewLocations, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

	End Class

End Namespace 'NetAdvantage.SmartParts
