Namespace SmartParts
Partial Class eaDiscrepancyStatusUserDataGrid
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

    Private userControlDataGrideaDiscrepancyStatus As NetAdvantage.Controls.eaDiscrepancyStatusDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaDiscrepancyStatus = New NetAdvantage.Controls.eaDiscrepancyStatusDataGrid()
    CType(Me.userControlDataGrideaDiscrepancyStatus, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DiscrepancyStatus", -1)
    Dim RDTColumn_DiscrepancyStatusID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyStatusID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_DiscrepancyStatusDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyStatusDescription")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_DiscrepancyStatusID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_DiscrepancyStatusID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_DiscrepancyStatusID.CellAppearance = Appearance1
    RDTColumn_DiscrepancyStatusID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_DiscrepancyStatusID.Header.Caption = StringResources.eaDiscrepancyStatusDiscrepancyStatusIDDescription
    RDTColumn_DiscrepancyStatusID.Width = 99
    RDTColumn_DiscrepancyStatusID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_DiscrepancyStatusID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_DiscrepancyStatusID.Format = ""
    RDTColumn_DiscrepancyStatusID.Hidden = true
    '
    'Column_DiscrepancyStatusDescription
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_DiscrepancyStatusDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_DiscrepancyStatusDescription.CellAppearance = Appearance2
    RDTColumn_DiscrepancyStatusDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_DiscrepancyStatusDescription.Header.Caption = StringResources.eaDiscrepancyStatusDiscrepancyStatusDescriptionDescription
    RDTColumn_DiscrepancyStatusDescription.Width = 296
    RDTColumn_DiscrepancyStatusDescription.Format = ""
    RDTBand1.Columns.Add(RDTColumn_DiscrepancyStatusDescription)
    RDTColumn_DiscrepancyStatusDescription.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_DiscrepancyStatusID)
    RDTColumn_DiscrepancyStatusID.Header.VisiblePosition = 1
    Me.userControlDataGrideaDiscrepancyStatus.Visible = true
    Me.userControlDataGrideaDiscrepancyStatus.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaDiscrepancyStatus.Name = "userControlDataGrideaDiscrepancyStatus"
    Me.userControlDataGrideaDiscrepancyStatus.Tag = "eaDiscrepancyStatus"
    Me.userControlDataGrideaDiscrepancyStatus.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaDiscrepancyStatus.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaDiscrepancyStatus.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaDiscrepancyStatus.FillAtStartup = false
    Me.userControlDataGrideaDiscrepancyStatus.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaDiscrepancyStatus
    '
    AddHandler Me.userControlDataGrideaDiscrepancyStatus.InitializeRow, AddressOf Me.eaDiscrepancyStatusUserDataGrid_InitializeRow
    Me.userControlDataGrideaDiscrepancyStatus.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaDiscrepancyStatusUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaDiscrepancyStatus})
    Me.Name = "eaDiscrepancyStatusUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaDiscrepancyStatusUserDataGrid_Load
    CType(Me.userControlDataGrideaDiscrepancyStatus, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
