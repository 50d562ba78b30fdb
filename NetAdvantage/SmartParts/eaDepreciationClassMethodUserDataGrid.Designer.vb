Namespace SmartParts
Partial Class eaDepreciationClassMethodUserDataGrid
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

    Private userControlDataGrideaDepreciationClassMethod As NetAdvantage.Controls.eaDepreciationClassMethodDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaDepreciationClassMethod = New NetAdvantage.Controls.eaDepreciationClassMethodDataGrid()
    CType(Me.userControlDataGrideaDepreciationClassMethod, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaDepreciationClassMethod", -1)
    Dim RDTColumn_DepreciationClassMethodID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassMethodID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_DepreciationClassMethodDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassMethodDescription")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_DepreciationClassMethodID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_DepreciationClassMethodID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_DepreciationClassMethodID.CellAppearance = Appearance1
    RDTColumn_DepreciationClassMethodID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_DepreciationClassMethodID.Header.Caption = StringResources.eaDepreciationClassMethodDepreciationClassMethodIDDescription
    RDTColumn_DepreciationClassMethodID.Width = 99
    RDTColumn_DepreciationClassMethodID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_DepreciationClassMethodID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_DepreciationClassMethodID.Format = ""
    RDTColumn_DepreciationClassMethodID.Hidden = true
    '
    'Column_DepreciationClassMethodDescription
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_DepreciationClassMethodDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_DepreciationClassMethodDescription.CellAppearance = Appearance2
    RDTColumn_DepreciationClassMethodDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_DepreciationClassMethodDescription.Header.Caption = StringResources.eaDepreciationClassMethodDepreciationClassMethodDescriptionDescription
    RDTColumn_DepreciationClassMethodDescription.Width = 296
    RDTColumn_DepreciationClassMethodDescription.Format = ""
    RDTBand1.Columns.Add(RDTColumn_DepreciationClassMethodDescription)
    RDTColumn_DepreciationClassMethodDescription.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_DepreciationClassMethodID)
    RDTColumn_DepreciationClassMethodID.Header.VisiblePosition = 1
    Me.userControlDataGrideaDepreciationClassMethod.Visible = true
    Me.userControlDataGrideaDepreciationClassMethod.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaDepreciationClassMethod.Name = "userControlDataGrideaDepreciationClassMethod"
    Me.userControlDataGrideaDepreciationClassMethod.Tag = "eaDepreciationClassMethod"
    Me.userControlDataGrideaDepreciationClassMethod.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaDepreciationClassMethod.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaDepreciationClassMethod.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaDepreciationClassMethod.FillAtStartup = false
    Me.userControlDataGrideaDepreciationClassMethod.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaDepreciationClassMethod
    '
    AddHandler Me.userControlDataGrideaDepreciationClassMethod.InitializeRow, AddressOf Me.eaDepreciationClassMethodUserDataGrid_InitializeRow
    Me.userControlDataGrideaDepreciationClassMethod.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaDepreciationClassMethodUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaDepreciationClassMethod})
    Me.Name = "eaDepreciationClassMethodUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaDepreciationClassMethodUserDataGrid_Load
    CType(Me.userControlDataGrideaDepreciationClassMethod, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
