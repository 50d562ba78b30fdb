Imports System.ComponentModel
Imports Deklarit.Controls
Imports System.Resources
Imports System
Imports NetAdvantage.Controls

Namespace SmartParts
Partial Public Class eaDiscrepancyUserDataGrid
    Inherits System.Windows.Forms.UserControl

    Private components As IContainer = Nothing

    '
    ' Grid for Master 
    '
    Private userControlDataGrideaDiscrepancy As NetAdvantage.Controls.eaDiscrepancyDataGrid

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.userControlDataGrideaDiscrepancy = New NetAdvantage.Controls.eaDiscrepancyDataGrid
        CType(Me.userControlDataGrideaDiscrepancy, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UserDataGrideaDiscrepancy As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaDiscrepancy", -1)
        Dim eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim eaDiscrepancyDiscrepancyAssetNoColumnAppearance As Infragistics.Win.Appearance
        Dim eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyID")
        Dim eaDiscrepancyDiscrepancyIDColumnAppearance As Infragistics.Win.Appearance
        Dim eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim eaDiscrepancyDiscrepancyStatusIDColumnAppearance As Infragistics.Win.Appearance
        Dim eaDiscrepancyLocationIDColumnUserDataGridColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationID")
        Dim eaDiscrepancyLocationIDColumnAppearance As Infragistics.Win.Appearance
        Dim eaDiscrepancySiteIDColumnUserDataGridColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyStatusID")
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyAssetNo")
        Me.SuspendLayout()
        '
        'eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn
        '
        eaDiscrepancyDiscrepancyIDColumnAppearance = New Infragistics.Win.Appearance
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.Header.Caption = StringResources.eaDiscrepancyDiscrepancyIDDescription
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.Width = 112
        eaDiscrepancyDiscrepancyIDColumnAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.Format = ""
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.CellAppearance = eaDiscrepancyDiscrepancyIDColumnAppearance
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.Hidden = True
        '
        'eaDiscrepancyLocationIDColumnUserDataGridColumn
        '
        eaDiscrepancyLocationIDColumnAppearance = New Infragistics.Win.Appearance
        eaDiscrepancyLocationIDColumnUserDataGridColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaDiscrepancyLocationIDColumnUserDataGridColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaDiscrepancyLocationIDColumnUserDataGridColumn.Header.Caption = StringResources.eaDiscrepancyLocationIDDescription
        eaDiscrepancyLocationIDColumnUserDataGridColumn.Width = 99
        eaDiscrepancyLocationIDColumnAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        eaDiscrepancyLocationIDColumnUserDataGridColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaDiscrepancyLocationIDColumnUserDataGridColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaDiscrepancyLocationIDColumnUserDataGridColumn.Format = ""
        eaDiscrepancyLocationIDColumnUserDataGridColumn.CellAppearance = eaDiscrepancyLocationIDColumnAppearance
        '
        'eaDiscrepancySiteIDColumnUserDataGridColumn
        '
        Dim eaDiscrepancySiteIDColumnAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        eaDiscrepancySiteIDColumnUserDataGridColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaDiscrepancySiteIDColumnUserDataGridColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaDiscrepancySiteIDColumnUserDataGridColumn.Header.Caption = StringResources.eaDiscrepancySiteIDDescription
        eaDiscrepancySiteIDColumnUserDataGridColumn.Width = 99
        eaDiscrepancySiteIDColumnAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        eaDiscrepancySiteIDColumnUserDataGridColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaDiscrepancySiteIDColumnUserDataGridColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaDiscrepancySiteIDColumnUserDataGridColumn.Format = ""
        eaDiscrepancySiteIDColumnUserDataGridColumn.CellAppearance = eaDiscrepancySiteIDColumnAppearance
        '
        'eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn
        '
        eaDiscrepancyDiscrepancyStatusIDColumnAppearance = New Infragistics.Win.Appearance
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.Header.Caption = StringResources.eaDiscrepancyDiscrepancyStatusIDDescription
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.Width = 159
        eaDiscrepancyDiscrepancyStatusIDColumnAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.Format = ""
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.CellAppearance = eaDiscrepancyDiscrepancyStatusIDColumnAppearance
        '
        'eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn
        '
        eaDiscrepancyDiscrepancyAssetNoColumnAppearance = New Infragistics.Win.Appearance
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.Header.Caption = StringResources.eaDiscrepancyDiscrepancyAssetNoDescription
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.Width = 296
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.Format = ""
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.CellAppearance = eaDiscrepancyDiscrepancyAssetNoColumnAppearance
        '
        'UserDataGrideaDiscrepancy
        '
        UserDataGrideaDiscrepancy.Columns.Add(CType(eaDiscrepancyLocationIDColumnUserDataGridColumn, Infragistics.Win.UltraWinGrid.UltraGridColumn))
        eaDiscrepancyLocationIDColumnUserDataGridColumn.Header.VisiblePosition = 0
        UserDataGrideaDiscrepancy.Columns.Add(CType(eaDiscrepancySiteIDColumnUserDataGridColumn, Infragistics.Win.UltraWinGrid.UltraGridColumn))
        eaDiscrepancySiteIDColumnUserDataGridColumn.Header.VisiblePosition = 1
        UserDataGrideaDiscrepancy.Columns.Add(CType(eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn, Infragistics.Win.UltraWinGrid.UltraGridColumn))
        eaDiscrepancyDiscrepancyStatusIDColumnUserDataGridColumn.Header.VisiblePosition = 2
        UserDataGrideaDiscrepancy.Columns.Add(CType(eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn, Infragistics.Win.UltraWinGrid.UltraGridColumn))
        eaDiscrepancyDiscrepancyAssetNoColumnUserDataGridColumn.Header.VisiblePosition = 3
        UserDataGrideaDiscrepancy.Columns.Add(CType(eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn, Infragistics.Win.UltraWinGrid.UltraGridColumn))
        eaDiscrepancyDiscrepancyIDColumnUserDataGridColumn.Header.VisiblePosition = 4
        '
        'userControlDataGrideaDiscrepancy
        '
        Me.userControlDataGrideaDiscrepancy.Visible = True
        Me.userControlDataGrideaDiscrepancy.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaDiscrepancy.Name = "userControlDataGrideaDiscrepancy"
        Me.userControlDataGrideaDiscrepancy.Tag = "eaDiscrepancy"
        Me.userControlDataGrideaDiscrepancy.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaDiscrepancy.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaDiscrepancy.FillAtStartup = False
        Me.userControlDataGrideaDiscrepancy.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'eaDiscrepancyUserDataGrid_InitializeRow
        '
        AddHandler Me.userControlDataGrideaDiscrepancy.InitializeRow, AddressOf eaDiscrepancyUserDataGrid_InitializeRow
        '
        'userControlDataGrideaDiscrepancy.DisplayLayout
        '
        Me.userControlDataGrideaDiscrepancy.DisplayLayout.BandsSerializer.Add(UserDataGrideaDiscrepancy)
        '
        'eaDiscrepancyUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaDiscrepancy})
        Me.Name = "eaDiscrepancyUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        '
        'eaDiscrepancyUserDataGrid_Load
        '
        AddHandler Me.Load, AddressOf eaDiscrepancyUserDataGrid_Load
        CType(Me.userControlDataGrideaDiscrepancy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
