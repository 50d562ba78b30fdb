Namespace SmartParts
Partial Class eaMobileCheckInUserDataGrid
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

    Private userControlDataGrideaMobileCheckIn As NetAdvantage.Controls.eaMobileCheckInDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaMobileCheckIn = New NetAdvantage.Controls.eaMobileCheckInDataGrid()
    CType(Me.userControlDataGrideaMobileCheckIn, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileCheckIn", -1)
    Dim RDTColumn_MobileCheckInID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileCheckInID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_MobileCheckInAssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileCheckInAssetNo")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_MobileCheckInID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_MobileCheckInID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileCheckInID.CellAppearance = Appearance1
    RDTColumn_MobileCheckInID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileCheckInID.Header.Caption = StringResources.eaMobileCheckInMobileCheckInIDDescription
    RDTColumn_MobileCheckInID.Width = 99
    RDTColumn_MobileCheckInID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_MobileCheckInID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_MobileCheckInID.Format = ""
    RDTColumn_MobileCheckInID.Hidden = true
    '
    'Column_MobileCheckInAssetNo
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_MobileCheckInAssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_MobileCheckInAssetNo.CellAppearance = Appearance2
    RDTColumn_MobileCheckInAssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_MobileCheckInAssetNo.Header.Caption = StringResources.eaMobileCheckInMobileCheckInAssetNoDescription
    RDTColumn_MobileCheckInAssetNo.Width = 296
    RDTColumn_MobileCheckInAssetNo.Format = ""
    RDTBand1.Columns.Add(RDTColumn_MobileCheckInAssetNo)
    RDTColumn_MobileCheckInAssetNo.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_MobileCheckInID)
    RDTColumn_MobileCheckInID.Header.VisiblePosition = 1
    Me.userControlDataGrideaMobileCheckIn.Visible = true
    Me.userControlDataGrideaMobileCheckIn.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaMobileCheckIn.Name = "userControlDataGrideaMobileCheckIn"
    Me.userControlDataGrideaMobileCheckIn.Tag = "eaMobileCheckIn"
    Me.userControlDataGrideaMobileCheckIn.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaMobileCheckIn.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaMobileCheckIn.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaMobileCheckIn.FillAtStartup = false
    Me.userControlDataGrideaMobileCheckIn.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaMobileCheckIn
    '
    AddHandler Me.userControlDataGrideaMobileCheckIn.InitializeRow, AddressOf Me.eaMobileCheckInUserDataGrid_InitializeRow
    Me.userControlDataGrideaMobileCheckIn.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaMobileCheckInUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileCheckIn})
    Me.Name = "eaMobileCheckInUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaMobileCheckInUserDataGrid_Load
    CType(Me.userControlDataGrideaMobileCheckIn, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
