Imports Deklarit.Resources

Namespace SmartParts
Partial Public Class eaMobileMaintenanceUserDataGrid
    Inherits System.Windows.Forms.UserControl

    ' UserControl in the base class UserControl overrides the Dispose method to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGrideaMobileMaintenance As NetAdvantage.Controls.eaMobileMaintenanceDataGrid

#Region " Component Designer generated code "

    Private Sub InitializeComponent()
        Me.userControlDataGrideaMobileMaintenance = New NetAdvantage.Controls.eaMobileMaintenanceDataGrid()
        CType(Me.userControlDataGrideaMobileMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand11 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileMaintenance", -1)
        Dim MobileMaintenanceContactId_tmp As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
        Dim Appearance_eaMobileMaintenance_ContactID_tmp2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim MobileMaintenanceConditionId_tmp As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionID")
        Dim Appearance_eaMobileMaintenance_ConditionID_tmp2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim MobileMaintenanceCompletionDate_tmp As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileMaintenanceCompletionDate")
        Dim Appearance_eaMobileMaintenance_MobileMaintenanceCompletionDate_tmp2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim MobileMaintenanceAssetNo_tmp As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileMaintenanceAssetNo")
        Dim Appearance_eaMobileMaintenance_MobileMaintenanceAssetNo_tmp2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim MobileMaintenanceNotes_tmp As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileMaintenanceNotes")
        Dim MobileMaintenanceID_tmp As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileMaintenanceID")
        Dim Appearance_eaMobileMaintenance_MobileMaintenanceID_tmp2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.SuspendLayout()
        '
        'userControlDataGrideaMobileMaintenance
        '
        Appearance_eaMobileMaintenance_MobileMaintenanceID_tmp2.TextHAlign = Infragistics.Win.HAlign.Right
        MobileMaintenanceID_tmp.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        MobileMaintenanceID_tmp.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MobileMaintenanceID_tmp.Header.Caption = StringResources.eaMobileMaintenanceMobileMaintenanceIDDescription
        MobileMaintenanceID_tmp.Width = 159
        MobileMaintenanceID_tmp.MaskInput = "{LOC}-nnnnnnnnnnnn"
        MobileMaintenanceID_tmp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        MobileMaintenanceID_tmp.Format = ""
        MobileMaintenanceID_tmp.CellAppearance = Appearance_eaMobileMaintenance_MobileMaintenanceID_tmp2
        MobileMaintenanceID_tmp.Hidden = True
        MobileMaintenanceAssetNo_tmp.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        MobileMaintenanceAssetNo_tmp.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MobileMaintenanceAssetNo_tmp.Header.Caption = StringResources.eaMobileMaintenanceMobileMaintenanceAssetNoDescription
        MobileMaintenanceAssetNo_tmp.Width = 296
        MobileMaintenanceAssetNo_tmp.Format = ""
        MobileMaintenanceAssetNo_tmp.CellAppearance = Appearance_eaMobileMaintenance_MobileMaintenanceAssetNo_tmp2
        Dim Appearance_eaMobileMaintenance_MobileMaintenanceNotes_tmp3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        MobileMaintenanceNotes_tmp.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        MobileMaintenanceNotes_tmp.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MobileMaintenanceNotes_tmp.Header.Caption = StringResources.eaMobileMaintenanceMobileMaintenanceNotesDescription
        MobileMaintenanceNotes_tmp.Width = 296
        MobileMaintenanceNotes_tmp.Format = ""
        MobileMaintenanceNotes_tmp.CellAppearance = Appearance_eaMobileMaintenance_MobileMaintenanceNotes_tmp3
        MobileMaintenanceCompletionDate_tmp.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        MobileMaintenanceCompletionDate_tmp.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MobileMaintenanceCompletionDate_tmp.Header.Caption = StringResources.eaMobileMaintenanceMobileMaintenanceCompletionDateDescription
        MobileMaintenanceCompletionDate_tmp.Width = 254
        MobileMaintenanceCompletionDate_tmp.MinValue = Date.MinValue
        MobileMaintenanceCompletionDate_tmp.MaxValue = Date.MaxValue
        MobileMaintenanceCompletionDate_tmp.Format = "d"
        MobileMaintenanceCompletionDate_tmp.CellAppearance = Appearance_eaMobileMaintenance_MobileMaintenanceCompletionDate_tmp2
        Appearance_eaMobileMaintenance_ConditionID_tmp2.TextHAlign = Infragistics.Win.HAlign.Right
        MobileMaintenanceConditionId_tmp.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        MobileMaintenanceConditionId_tmp.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MobileMaintenanceConditionId_tmp.Header.Caption = StringResources.eaMobileMaintenanceConditionIDDescription
        MobileMaintenanceConditionId_tmp.Width = 99
        MobileMaintenanceConditionId_tmp.MaskInput = "{LOC}-nnnnnnnnnnnn"
        MobileMaintenanceConditionId_tmp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        MobileMaintenanceConditionId_tmp.Format = ""
        MobileMaintenanceConditionId_tmp.CellAppearance = Appearance_eaMobileMaintenance_ConditionID_tmp2
        Appearance_eaMobileMaintenance_ContactID_tmp2.TextHAlign = Infragistics.Win.HAlign.Right
        MobileMaintenanceContactId_tmp.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        MobileMaintenanceContactId_tmp.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MobileMaintenanceContactId_tmp.Header.Caption = StringResources.eaMobileMaintenanceContactIDDescription
        MobileMaintenanceContactId_tmp.Width = 99
        MobileMaintenanceContactId_tmp.MaskInput = "{LOC}-nnnnnnnnnnnn"
        MobileMaintenanceContactId_tmp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        MobileMaintenanceContactId_tmp.Format = ""
        MobileMaintenanceContactId_tmp.CellAppearance = Appearance_eaMobileMaintenance_ContactID_tmp2
        UltraGridBand11.Columns.Add(MobileMaintenanceAssetNo_tmp)
        MobileMaintenanceAssetNo_tmp.Header.VisiblePosition = 0
        UltraGridBand11.Columns.Add(MobileMaintenanceNotes_tmp)
        MobileMaintenanceNotes_tmp.Header.VisiblePosition = 1
        UltraGridBand11.Columns.Add(MobileMaintenanceCompletionDate_tmp)
        MobileMaintenanceCompletionDate_tmp.Header.VisiblePosition = 2
        UltraGridBand11.Columns.Add(MobileMaintenanceConditionId_tmp)
        MobileMaintenanceConditionId_tmp.Header.VisiblePosition = 3
        UltraGridBand11.Columns.Add(MobileMaintenanceContactId_tmp)
        MobileMaintenanceContactId_tmp.Header.VisiblePosition = 4
        UltraGridBand11.Columns.Add(MobileMaintenanceID_tmp)
        MobileMaintenanceID_tmp.Header.VisiblePosition = 5
        Me.userControlDataGrideaMobileMaintenance.Visible = True
        Me.userControlDataGrideaMobileMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMobileMaintenance.Name = "userControlDataGrideaMobileMaintenance"
        Me.userControlDataGrideaMobileMaintenance.Tag = "eaMobileMaintenance"
        Me.userControlDataGrideaMobileMaintenance.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMobileMaintenance.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMobileMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileMaintenance.FillAtStartup = False
        Me.userControlDataGrideaMobileMaintenance.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaMobileMaintenance.InitializeRow, AddressOf Me.eaMobileMaintenanceUserDataGrid_InitializeRow
        Me.userControlDataGrideaMobileMaintenance.DisplayLayout.BandsSerializer.Add(UltraGridBand11)
        '
        'eaMobileMaintenanceUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileMaintenance})
        Me.Name = "eaMobileMaintenanceUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaMobileMaintenanceUserDataGrid_Load
        CType(Me.userControlDataGrideaMobileMaintenance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
