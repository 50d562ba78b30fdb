Namespace SmartParts
Partial Class eaMobileAuditUserDataGrid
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

    Private userControlDataGrideaMobileAudit As NetAdvantage.Controls.eaMobileAuditDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaMobileAudit = New NetAdvantage.Controls.eaMobileAuditDataGrid()
    CType(Me.userControlDataGrideaMobileAudit, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileAudit", -1)
    Dim RDTColumn_MobileAuditID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileAuditID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_MobileAuditAssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileAuditAssetNo")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_MobileAuditTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileAuditTypeID")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_MobileAuditSiteCode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileAuditSiteCode")
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_MobileAuditLocationCode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileAuditLocationCode")
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_MobileAuditID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_MobileAuditID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileAuditID.CellAppearance = Appearance1
    RDTColumn_MobileAuditID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileAuditID.Header.Caption = StringResources.eaMobileAuditMobileAuditIDDescription
    RDTColumn_MobileAuditID.Width = 99
    RDTColumn_MobileAuditID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_MobileAuditID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_MobileAuditID.Format = ""
    RDTColumn_MobileAuditID.Hidden = true
    '
    'Column_MobileAuditAssetNo
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_MobileAuditAssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileAuditAssetNo.CellAppearance = Appearance2
    RDTColumn_MobileAuditAssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileAuditAssetNo.Header.Caption = StringResources.eaMobileAuditMobileAuditAssetNoDescription
    RDTColumn_MobileAuditAssetNo.Width = 296
    RDTColumn_MobileAuditAssetNo.Format = ""
    '
    'Column_MobileAuditTypeID
    '
    Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_MobileAuditTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileAuditTypeID.CellAppearance = Appearance3
    RDTColumn_MobileAuditTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileAuditTypeID.Header.Caption = StringResources.eaMobileAuditMobileAuditTypeIDDescription
    RDTColumn_MobileAuditTypeID.Width = 51
    RDTColumn_MobileAuditTypeID.MaskInput = "{LOC}-nnnnn"
    RDTColumn_MobileAuditTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_MobileAuditTypeID.Format = ""
    '
    'Column_MobileAuditSiteCode
    '
    Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_MobileAuditSiteCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileAuditSiteCode.CellAppearance = Appearance4
    RDTColumn_MobileAuditSiteCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileAuditSiteCode.Header.Caption = StringResources.eaMobileAuditMobileAuditSiteCodeDescription
    RDTColumn_MobileAuditSiteCode.Width = 296
    RDTColumn_MobileAuditSiteCode.Format = ""
    '
    'Column_MobileAuditLocationCode
    '
    Appearance5.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_MobileAuditLocationCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileAuditLocationCode.CellAppearance = Appearance5
    RDTColumn_MobileAuditLocationCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileAuditLocationCode.Header.Caption = StringResources.eaMobileAuditMobileAuditLocationCodeDescription
    RDTColumn_MobileAuditLocationCode.Width = 296
    RDTColumn_MobileAuditLocationCode.Format = ""
    RDTBand1.Columns.Add(RDTColumn_MobileAuditAssetNo)
    RDTColumn_MobileAuditAssetNo.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_MobileAuditTypeID)
    RDTColumn_MobileAuditTypeID.Header.VisiblePosition = 1
    RDTBand1.Columns.Add(RDTColumn_MobileAuditSiteCode)
    RDTColumn_MobileAuditSiteCode.Header.VisiblePosition = 2
    RDTBand1.Columns.Add(RDTColumn_MobileAuditLocationCode)
    RDTColumn_MobileAuditLocationCode.Header.VisiblePosition = 3
    RDTBand1.Columns.Add(RDTColumn_MobileAuditID)
    RDTColumn_MobileAuditID.Header.VisiblePosition = 4
    Me.userControlDataGrideaMobileAudit.Visible = true
    Me.userControlDataGrideaMobileAudit.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaMobileAudit.Name = "userControlDataGrideaMobileAudit"
    Me.userControlDataGrideaMobileAudit.Tag = "eaMobileAudit"
    Me.userControlDataGrideaMobileAudit.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaMobileAudit.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaMobileAudit.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMobileAudit.FillAtStartup = false
    Me.userControlDataGrideaMobileAudit.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaMobileAudit
    '
    AddHandler Me.userControlDataGrideaMobileAudit.InitializeRow, AddressOf Me.eaMobileAuditUserDataGrid_InitializeRow
    Me.userControlDataGrideaMobileAudit.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaMobileAuditUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileAudit})
    Me.Name = "eaMobileAuditUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaMobileAuditUserDataGrid_Load
    CType(Me.userControlDataGrideaMobileAudit, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
