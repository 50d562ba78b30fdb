Imports DeKlarit.Resources

Namespace SmartParts
Partial Class eaAssetTypeUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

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
    Private Sub InitializeComponent()
        Me.userControlDataGrideaAssetType = New Controls.eaAssetTypeDataGrid
        CType(Me.userControlDataGrideaAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetType", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeID")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeModel")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeLength")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeWidth")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeHeight")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeWeight")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeCheckoutLength")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetManufacturerID")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeIsActive")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'Appearance13
        '
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.eaAssetTypeAssetTypeIDDescription
        UltraGridColumn1.Width = 105
        Appearance13.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance13
        UltraGridColumn1.Hidden = True
        '
        'Appearance14
        '
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.eaAssetTypeAssetTypeNameDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance14
        '
        'Appearance15
        '
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.eaAssetTypeAssetTypeDescriptionDescription
        UltraGridColumn3.Width = 296
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance15
        '
        'Appearance16
        '
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = StringResources.eaAssetTypeAssetTypeModelDescription
        UltraGridColumn4.Width = 296
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance16
        '
        'Appearance17
        '
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn5.Header.Caption = StringResources.eaAssetTypeAssetTypeLengthDescription
        UltraGridColumn5.Width = 132
        Appearance17.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn5.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn5.Format = ""
        UltraGridColumn5.CellAppearance = Appearance17

        '
        'Appearance18
        '
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn6.Header.Caption = StringResources.eaAssetTypeAssetTypeWidthDescription
        UltraGridColumn6.Width = 126
        Appearance18.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn6.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn6.Format = ""
        UltraGridColumn6.CellAppearance = Appearance18

        '
        'Appearance19
        '
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn7.Header.Caption = StringResources.eaAssetTypeAssetTypeHeightDescription
        UltraGridColumn7.Width = 132
        Appearance19.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn7.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn7.Format = ""
        UltraGridColumn7.CellAppearance = Appearance19

        '
        'Appearance20
        '
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn8.Header.Caption = StringResources.eaAssetTypeAssetTypeWeightDescription
        UltraGridColumn8.Width = 132
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn8.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn8.Format = ""
        UltraGridColumn8.CellAppearance = Appearance20

        '
        'Appearance21
        '
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn9.Header.Caption = StringResources.eaAssetTypeAssetTypeCheckoutLengthDescription
        UltraGridColumn9.Width = 193
        Appearance21.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn9.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn9.Format = ""
        UltraGridColumn9.CellAppearance = Appearance21

        '
        'Appearance22
        '
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn10.Header.Caption = StringResources.eaAssetTypeAssetCategoryIDDescription
        UltraGridColumn10.Width = 132
        Appearance22.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn10.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn10.Format = ""
        UltraGridColumn10.CellAppearance = Appearance22

        '
        'Appearance23
        '
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn11.Header.Caption = StringResources.eaAssetTypeAssetManufacturerIDDescription
        UltraGridColumn11.Width = 247
        Appearance23.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn11.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn11.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn11.Format = ""
        UltraGridColumn11.CellAppearance = Appearance23

        '
        'Appearance24
        '
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn12.Header.Caption = StringResources.eaAssetTypeCompanyIDDescription
        UltraGridColumn12.Width = 99
        Appearance24.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn12.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn12.Format = ""
        UltraGridColumn12.CellAppearance = Appearance24

        '
        'Appearance25
        '
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn13.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn13.Header.Caption = StringResources.eaAssetTypeAssetTypeIsActiveDescription
        UltraGridColumn13.Width = 156
        UltraGridColumn13.Format = ""
        UltraGridColumn13.CellAppearance = Appearance25

        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn5)
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn6)
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridBand1.Columns.Add(UltraGridColumn7)
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridBand1.Columns.Add(UltraGridColumn8)
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridBand1.Columns.Add(UltraGridColumn9)
        UltraGridColumn9.Header.VisiblePosition = 7
        UltraGridBand1.Columns.Add(UltraGridColumn10)
        UltraGridColumn10.Header.VisiblePosition = 8
        UltraGridBand1.Columns.Add(UltraGridColumn11)
        UltraGridColumn11.Header.VisiblePosition = 9
        UltraGridBand1.Columns.Add(UltraGridColumn12)
        UltraGridColumn12.Header.VisiblePosition = 10
        UltraGridBand1.Columns.Add(UltraGridColumn13)
        UltraGridColumn13.Header.VisiblePosition = 11
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 12
        '
        'userControlDataGrideaAssetType
        '
        Me.userControlDataGrideaAssetType.Visible = True
        Me.userControlDataGrideaAssetType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaAssetType.Name = "userControlDataGrideaAssetType"
        Me.userControlDataGrideaAssetType.Tag = "eaAssetType"
        Me.userControlDataGrideaAssetType.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaAssetType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaAssetType.FillAtStartup = False

        Me.userControlDataGrideaAssetType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

        AddHandler Me.userControlDataGrideaAssetType.InitializeRow, AddressOf Me.eaAssetTypeUserDataGrid_InitializeRow
        Me.userControlDataGrideaAssetType.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'eaAssetTypeUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaAssetType})
        Me.Name = "eaAssetTypeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaAssetTypeUserDataGrid_Load
        CType(Me.userControlDataGrideaAssetType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private userControlDataGrideaAssetType As Controls.eaAssetTypeDataGrid

End Class
End Namespace
