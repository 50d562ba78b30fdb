Namespace SmartParts
Partial Class eaConditionUserDataGrid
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

    Private userControlDataGrideaCondition As NetAdvantage.Controls.eaConditionDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaCondition = New NetAdvantage.Controls.eaConditionDataGrid()
    CType(Me.userControlDataGrideaCondition, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaCondition", -1)
    Dim RDTColumn_ConditionID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_ConditionDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_ConditionIsActive As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionIsActive")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_ConditionID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_ConditionID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_ConditionID.CellAppearance = Appearance1
    RDTColumn_ConditionID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_ConditionID.Header.Caption = StringResources.eaConditionConditionIDDescription
    RDTColumn_ConditionID.Width = 99
    RDTColumn_ConditionID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_ConditionID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_ConditionID.Format = ""
    RDTColumn_ConditionID.Hidden = true
    '
    'Column_ConditionDescription
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_ConditionDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_ConditionDescription.CellAppearance = Appearance2
    RDTColumn_ConditionDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_ConditionDescription.Header.Caption = StringResources.eaConditionConditionDescriptionDescription
    RDTColumn_ConditionDescription.Width = 296
    RDTColumn_ConditionDescription.Format = ""
    '
    'Column_ConditionIsActive
    '
    Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_ConditionIsActive.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_ConditionIsActive.CellAppearance = Appearance3
    RDTColumn_ConditionIsActive.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_ConditionIsActive.Header.Caption = StringResources.eaConditionConditionIsActiveDescription
    RDTColumn_ConditionIsActive.Width = 142
    RDTColumn_ConditionIsActive.Format = ""
    RDTBand1.Columns.Add(RDTColumn_ConditionDescription)
    RDTColumn_ConditionDescription.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_ConditionIsActive)
    RDTColumn_ConditionIsActive.Header.VisiblePosition = 1
    RDTBand1.Columns.Add(RDTColumn_ConditionID)
    RDTColumn_ConditionID.Header.VisiblePosition = 2
    Me.userControlDataGrideaCondition.Visible = true
    Me.userControlDataGrideaCondition.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaCondition.Name = "userControlDataGrideaCondition"
    Me.userControlDataGrideaCondition.Tag = "eaCondition"
    Me.userControlDataGrideaCondition.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaCondition.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaCondition.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaCondition.FillAtStartup = false
    Me.userControlDataGrideaCondition.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaCondition
    '
    AddHandler Me.userControlDataGrideaCondition.InitializeRow, AddressOf Me.eaConditionUserDataGrid_InitializeRow
    Me.userControlDataGrideaCondition.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaConditionUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaCondition})
    Me.Name = "eaConditionUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaConditionUserDataGrid_Load
    CType(Me.userControlDataGrideaCondition, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
