Namespace SmartParts
Partial Class eaLocationUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

  Private components As System.ComponentModel.IContainer = Nothing
    
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private userControlDataGrideaLocation As NetAdvantage.Controls.eaLocationDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaLocation = New NetAdvantage.Controls.eaLocationDataGrid()
    CType(Me.userControlDataGrideaLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaLocation", -1)
    Dim RDTColumn_LocationID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationID")
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_LocationName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_LocationDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationDescription")
    Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_LocationNotes As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationNotes")
    Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_LocationIsActive As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationIsActive")
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_SiteID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_LocationID
    '
    Appearance6.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_LocationID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_LocationID.CellAppearance = Appearance6
    RDTColumn_LocationID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_LocationID.Header.Caption = StringResources.eaLocationLocationIDDescription
    RDTColumn_LocationID.Width = 99
    RDTColumn_LocationID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_LocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_LocationID.Format = ""
    RDTColumn_LocationID.Hidden = true
    '
    'Column_LocationName
    '
    Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_LocationName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_LocationName.CellAppearance = Appearance7
    RDTColumn_LocationName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_LocationName.Header.Caption = StringResources.eaLocationLocationNameDescription
    RDTColumn_LocationName.Width = 296
    RDTColumn_LocationName.Format = ""
    '
    'Column_LocationDescription
    '
    Appearance8.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_LocationDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_LocationDescription.CellAppearance = Appearance8
    RDTColumn_LocationDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_LocationDescription.Header.Caption = StringResources.eaLocationLocationDescriptionDescription
    RDTColumn_LocationDescription.Width = 296
    RDTColumn_LocationDescription.Format = ""
    '
    'Column_LocationNotes
    '
    Appearance9.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_LocationNotes.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_LocationNotes.CellAppearance = Appearance9
    RDTColumn_LocationNotes.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_LocationNotes.Header.Caption = StringResources.eaLocationLocationNotesDescription
    RDTColumn_LocationNotes.Width = 296
    RDTColumn_LocationNotes.Format = ""
    '
    'Column_LocationIsActive
    '
    Appearance10.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_LocationIsActive.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_LocationIsActive.CellAppearance = Appearance10
    RDTColumn_LocationIsActive.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_LocationIsActive.Header.Caption = StringResources.eaLocationLocationIsActiveDescription
    RDTColumn_LocationIsActive.Width = 142
    RDTColumn_LocationIsActive.Format = ""
    '
    'Column_SiteID
    '
    Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_SiteID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_SiteID.CellAppearance = Appearance3
    RDTColumn_SiteID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_SiteID.Header.Caption = StringResources.eaLocationSiteIDDescription
    RDTColumn_SiteID.Width = 99
    RDTColumn_SiteID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_SiteID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_SiteID.Format = ""
    RDTBand1.Columns.Add(RDTColumn_SiteID)
    RDTColumn_SiteID.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_LocationName)
    RDTColumn_LocationName.Header.VisiblePosition = 1
    RDTBand1.Columns.Add(RDTColumn_LocationDescription)
    RDTColumn_LocationDescription.Header.VisiblePosition = 2
    RDTBand1.Columns.Add(RDTColumn_LocationNotes)
    RDTColumn_LocationNotes.Header.VisiblePosition = 3
    RDTBand1.Columns.Add(RDTColumn_LocationIsActive)
    RDTColumn_LocationIsActive.Header.VisiblePosition = 4
    RDTBand1.Columns.Add(RDTColumn_LocationID)
    RDTColumn_LocationID.Header.VisiblePosition = 5
    Me.userControlDataGrideaLocation.Visible = true
    Me.userControlDataGrideaLocation.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaLocation.Name = "userControlDataGrideaLocation"
    Me.userControlDataGrideaLocation.Tag = "eaLocation"
    Me.userControlDataGrideaLocation.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaLocation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaLocation.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaLocation.FillAtStartup = false
    Me.userControlDataGrideaLocation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaLocation
    '
    AddHandler Me.userControlDataGrideaLocation.InitializeRow, AddressOf Me.eaLocationUserDataGrid_InitializeRow
    Me.userControlDataGrideaLocation.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaLocationUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaLocation})
    Me.Name = "eaLocationUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaLocationUserDataGrid_Load
    CType(Me.userControlDataGrideaLocation, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
