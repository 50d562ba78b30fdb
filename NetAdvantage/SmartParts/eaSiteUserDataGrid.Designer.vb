Imports ZenlaRix
Imports NetAdvantage.XMLFactory


Namespace SmartParts
Partial Class eaSiteUserDataGrid
  Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer = Nothing

  Private userControlDataGrideaSite As NetAdvantage.Controls.eaSiteDataGrid

  'UserControl1 overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGrideaSite = New NetAdvantage.Controls.eaSiteDataGrid()
        CType(Me.userControlDataGrideaSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaSite", -1)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteDescription")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteNotes")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteIsActive")
        Me.SuspendLayout()
        '
        'UltraGridColumn10
        '
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn10.Header.Caption = StringResources.eaSiteSiteIDDescription
        UltraGridColumn10.Width = 99
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn10.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn10.Format = ""
        UltraGridColumn10.CellAppearance = Appearance4
        UltraGridColumn10.Hidden = True
        '
        'UltraGridColumn2
        '
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.eaSiteSiteNameDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance1
        '
        'UltraGridColumn6
        '
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn6.Header.Caption = StringResources.eaSiteSiteDescriptionDescription
        UltraGridColumn6.Width = 296
        UltraGridColumn6.Format = ""
        UltraGridColumn6.CellAppearance = Appearance2
        '
        'UltraGridColumn8
        '
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn8.Header.Caption = StringResources.eaSiteSiteNotesDescription
        UltraGridColumn8.Width = 296
        UltraGridColumn8.Format = ""
        UltraGridColumn8.CellAppearance = Appearance3
        '
        'UltraGridColumn1
        '
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.eaSiteSiteIsActiveDescription
        UltraGridColumn1.Width = 79
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance5
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn6)
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn8)
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn10)
        UltraGridColumn10.Header.VisiblePosition = 4
        '
        'userControlDataGrideaSite
        '
        Me.userControlDataGrideaSite.Visible = True
        Me.userControlDataGrideaSite.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaSite.Name = "userControlDataGrideaSite"
        Me.userControlDataGrideaSite.Tag = "eaSite"
        Me.userControlDataGrideaSite.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaSite.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaSite.FillAtStartup = False
        Me.userControlDataGrideaSite.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaSite.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.eaSiteUserDataGrid_InitializeRow)
        Me.userControlDataGrideaSite.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'eaSiteUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaSite})
        Me.Name = "eaSiteUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaSiteUserDataGrid_Load)
        CType(Me.userControlDataGrideaSite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

  End Sub

#End Region

End Class
End Namespace
