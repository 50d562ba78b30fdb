Option Strict On
Option Explicit On

Imports System.Resources
Imports NetAdvantage.Controls.vwLocationDataGrid

Namespace SmartParts
Partial Public Class vwLocationUserDataGrid
	INHERITS System.Windows.Forms.UserControl

	Private components As System.ComponentModel.IContainer

	Private userControlDataGridvwLocation As NetAdvantage.Controls.vwLocationDataGrid

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private Sub InitializeComponent()
    userControlDataGridvwLocation = New NetAdvantage.Controls.vwLocationDataGrid()
    CType(userControlDataGridvwLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaLocation", -1)
    Dim vwLocationLocationDescriptionDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
    Dim vwLocationLocationDescriptionDescription_Appearance As Infragistics.Win.Appearance
    Dim vwLocationLocationIDDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationID")
    Dim vwLocationLocationIDDescription_Appearance As Infragistics.Win.Appearance
    Dim vwLocationLocationNameDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
    Dim vwLocationLocationNameDescription_Appearance As Infragistics.Win.Appearance
    Dim vwLocationLocationNotesDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
    Dim vwLocationLocationNotesDescription_Appearance As Infragistics.Win.Appearance
    Dim vwLocationSiteIDDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
    Dim vwLocationSiteIDDescription_Appearance As Infragistics.Win.Appearance
    vwLocationLocationNameDescription_Column = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
    vwLocationLocationDescriptionDescription_Column = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationDescription")
    vwLocationLocationNotesDescription_Column = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationNotes")
    Me.SuspendLayout()
    '
    'vwLocationLocationIDDescription_Appearance
    '
    vwLocationLocationIDDescription_Appearance = New Infragistics.Win.Appearance
    '
    'vwLocationLocationIDDescription_Column
    '
    vwLocationLocationIDDescription_Column.CellActivation = CType(3, Infragistics.Win.UltraWinGrid.Activation)
    vwLocationLocationIDDescription_Column.ButtonDisplayStyle = CType(2, Infragistics.Win.UltraWinGrid.ButtonDisplayStyle)
    vwLocationLocationIDDescription_Column.Header.Caption = Global.NetAdvantage.StringResources.vwLocationLocationIDDescription
    vwLocationLocationIDDescription_Column.Width = 99
    vwLocationLocationIDDescription_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    vwLocationLocationIDDescription_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
    vwLocationLocationIDDescription_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    vwLocationLocationIDDescription_Column.Format = ""
    vwLocationLocationIDDescription_Column.CellAppearance = vwLocationLocationIDDescription_Appearance
    '
    'vwLocationSiteIDDescription_Appearance
    '
    vwLocationSiteIDDescription_Appearance = New Infragistics.Win.Appearance
    '
    'vwLocationSiteIDDescription_Column
    '
    vwLocationSiteIDDescription_Column.CellActivation = CType(3, Infragistics.Win.UltraWinGrid.Activation)
    vwLocationSiteIDDescription_Column.ButtonDisplayStyle = CType(2, Infragistics.Win.UltraWinGrid.ButtonDisplayStyle)
    vwLocationSiteIDDescription_Column.Header.Caption = Global.NetAdvantage.StringResources.vwLocationSiteIDDescription
    vwLocationSiteIDDescription_Column.Width = 99
    vwLocationSiteIDDescription_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
    vwLocationSiteIDDescription_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
    vwLocationSiteIDDescription_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    vwLocationSiteIDDescription_Column.Format = ""
    vwLocationSiteIDDescription_Column.CellAppearance = vwLocationSiteIDDescription_Appearance
    '
    'vwLocationLocationNameDescription_Appearance
    '
    vwLocationLocationNameDescription_Appearance = New Infragistics.Win.Appearance
    '
    'vwLocationLocationNameDescription_Column
    '
    vwLocationLocationNameDescription_Column.CellActivation = CType(3, Infragistics.Win.UltraWinGrid.Activation)
    vwLocationLocationNameDescription_Column.ButtonDisplayStyle = CType(2, Infragistics.Win.UltraWinGrid.ButtonDisplayStyle)
    vwLocationLocationNameDescription_Column.Header.Caption = Global.NetAdvantage.StringResources.vwLocationLocationNameDescription
    vwLocationLocationNameDescription_Column.Width = 296
    vwLocationLocationNameDescription_Column.Format = ""
    vwLocationLocationNameDescription_Column.CellAppearance = vwLocationLocationNameDescription_Appearance
    '
    'vwLocationLocationDescriptionDescription_Appearance
    '
    vwLocationLocationDescriptionDescription_Appearance = New Infragistics.Win.Appearance
    '
    'vwLocationLocationDescriptionDescription_Column
    '
    vwLocationLocationDescriptionDescription_Column.CellActivation = CType(3, Infragistics.Win.UltraWinGrid.Activation)
    vwLocationLocationDescriptionDescription_Column.ButtonDisplayStyle = CType(2, Infragistics.Win.UltraWinGrid.ButtonDisplayStyle)
    vwLocationLocationDescriptionDescription_Column.Header.Caption = Global.NetAdvantage.StringResources.vwLocationLocationDescriptionDescription
    vwLocationLocationDescriptionDescription_Column.Width = 296
    vwLocationLocationDescriptionDescription_Column.Format = ""
    vwLocationLocationDescriptionDescription_Column.CellAppearance = vwLocationLocationDescriptionDescription_Appearance
    '
    'vwLocationLocationNotesDescription_Appearance
    '
    vwLocationLocationNotesDescription_Appearance = New Infragistics.Win.Appearance
    '
    'vwLocationLocationNotesDescription_Column
    '
    vwLocationLocationNotesDescription_Column.CellActivation = CType(3, Infragistics.Win.UltraWinGrid.Activation)
    vwLocationLocationNotesDescription_Column.ButtonDisplayStyle = CType(2, Infragistics.Win.UltraWinGrid.ButtonDisplayStyle)
    vwLocationLocationNotesDescription_Column.Header.Caption = Global.NetAdvantage.StringResources.vwLocationLocationNotesDescription
    vwLocationLocationNotesDescription_Column.Width = 296
    vwLocationLocationNotesDescription_Column.Format = ""
    vwLocationLocationNotesDescription_Column.CellAppearance = vwLocationLocationNotesDescription_Appearance
    UltraGridBand1.Columns.Add(vwLocationLocationIDDescription_Column)
    vwLocationLocationIDDescription_Column.Header.VisiblePosition = 0
    UltraGridBand1.Columns.Add(vwLocationSiteIDDescription_Column)
    vwLocationSiteIDDescription_Column.Header.VisiblePosition = 1
    UltraGridBand1.Columns.Add(vwLocationLocationNameDescription_Column)
    vwLocationLocationNameDescription_Column.Header.VisiblePosition = 2
    UltraGridBand1.Columns.Add(vwLocationLocationDescriptionDescription_Column)
    vwLocationLocationDescriptionDescription_Column.Header.VisiblePosition = 3
    UltraGridBand1.Columns.Add(vwLocationLocationNotesDescription_Column)
    vwLocationLocationNotesDescription_Column.Header.VisiblePosition = 4
    '
    'userControlDataGridvwLocation
    '
    Me.userControlDataGridvwLocation.Visible = True
    Me.userControlDataGridvwLocation.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGridvwLocation.Name = "userControlDataGridvwLocation"
    Me.userControlDataGridvwLocation.Tag = "eaLocation"
    Me.userControlDataGridvwLocation.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGridvwLocation.DisplayLayout.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
    Me.userControlDataGridvwLocation.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGridvwLocation.FillAtStartup = False
    Me.userControlDataGridvwLocation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    AddHandler Me.userControlDataGridvwLocation.InitializeRow, AddressOf Me.vwLocationUserDataGrid_InitializeRow
    Me.userControlDataGridvwLocation.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
    '
    'vwLocationUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwLocation})
    Me.Name = "vwLocationUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf Me.vwLocationUserDataGrid_Load
    CType(Me.userControlDataGridvwLocation, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
End Namespace
