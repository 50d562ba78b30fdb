Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwSiteUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwSiteUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwSite As NetAdvantage.Controls.vwSiteDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwSite = New NetAdvantage.Controls.vwSiteDataGrid()
			CType(Me.userControlDataGridvwSite, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwSiteChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaSite", -1)
			Dim Appearance21 As Infragistics.Win.Appearance
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
			Dim Appearance20 As Infragistics.Win.Appearance
			Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
			Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteDescription")
			Dim Appearance18 As Infragistics.Win.Appearance
			Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteNotes")
			Me.SuspendLayout()
			Appearance20 = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwSiteSiteIDDescription
			UltraGridColumn4.Width = 99
			Appearance20.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn4.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance20
			Appearance18 = New Infragistics.Win.Appearance()
			UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn7.Header.Caption = StringResources.vwSiteSiteNameDescription
			UltraGridColumn7.Width = 296
			UltraGridColumn7.Format = ""
			UltraGridColumn7.CellAppearance = Appearance18
			Appearance21 = New Infragistics.Win.Appearance()
			UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn12.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn12.Header.Caption = StringResources.vwSiteSiteDescriptionDescription
			UltraGridColumn12.Width = 296
			UltraGridColumn12.Format = ""
			UltraGridColumn12.CellAppearance = Appearance21
			Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn13.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn13.Header.Caption = StringResources.vwSiteSiteNotesDescription
			UltraGridColumn13.Width = 296
			UltraGridColumn13.Format = ""
			UltraGridColumn13.CellAppearance = Appearance19
			vwSiteChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 0
			vwSiteChildBand1.Columns.Add(UltraGridColumn7)
			UltraGridColumn7.Header.VisiblePosition = 1
			vwSiteChildBand1.Columns.Add(UltraGridColumn12)
			UltraGridColumn12.Header.VisiblePosition = 2
			vwSiteChildBand1.Columns.Add(UltraGridColumn13)
			UltraGridColumn13.Header.VisiblePosition = 3
			Me.userControlDataGridvwSite.Visible = True
			Me.userControlDataGridvwSite.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwSite.Name = "userControlDataGridvwSite"
			Me.userControlDataGridvwSite.Tag = "eaSite"
			Me.userControlDataGridvwSite.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwSite.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwSite.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwSite.FillAtStartup = False
			Me.userControlDataGridvwSite.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwSite.InitializeRow, AddressOf Me.vwSiteUserDataGrid_InitializeRow
			Me.userControlDataGridvwSite.DisplayLayout.BandsSerializer.Add(vwSiteChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwSite})
			Me.Name = "vwSiteUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwSiteUserDataGrid_Load
			CType(Me.userControlDataGridvwSite, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
