Namespace SmartParts
Partial Class eaAssetUserDataGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    'Do not modify it using the code editor.
    Private userControlDataGrideaAsset As NetAdvantage.Controls.eaAssetDataGrid
    Private Sub InitializeComponent()

        Me.userControlDataGrideaAsset = New NetAdvantage.Controls.eaAssetDataGrid
        CType(Me.userControlDataGrideaAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance30 As Infragistics.Win.Appearance
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim Appearance32 As Infragistics.Win.Appearance
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationID")
        Dim Appearance36 As Infragistics.Win.Appearance
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
        Dim Appearance38 As Infragistics.Win.Appearance
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        Dim Appearance40 As Infragistics.Win.Appearance
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionID")
        Dim Appearance42 As Infragistics.Win.Appearance
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetAdditionalInfo")
        Dim Appearance44 As Infragistics.Win.Appearance
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceID")
        Dim Appearance46 As Infragistics.Win.Appearance
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined1")
        Dim Appearance87 As Infragistics.Win.Appearance
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined3")
        Dim Appearance22 As Infragistics.Win.Appearance
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined2")
        Dim Appearance48 As Infragistics.Win.Appearance
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined4")
        Dim Appearance50 As Infragistics.Win.Appearance
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined5")
        Dim Appearance52 As Infragistics.Win.Appearance
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined6")
        Dim Appearance54 As Infragistics.Win.Appearance
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined7")
        Dim Appearance56 As Infragistics.Win.Appearance
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined8")
        Dim Appearance58 As Infragistics.Win.Appearance
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined9")
        Dim Appearance60 As Infragistics.Win.Appearance
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined10")
        Dim Appearance62 As Infragistics.Win.Appearance
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined11")
        Dim Appearance64 As Infragistics.Win.Appearance
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined12")
        Dim Appearance66 As Infragistics.Win.Appearance
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined13")
        Dim Appearance68 As Infragistics.Win.Appearance
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined14")
        Dim Appearance70 As Infragistics.Win.Appearance
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined15")
        Dim Appearance72 As Infragistics.Win.Appearance
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeID")
        Dim Appearance74 As Infragistics.Win.Appearance
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim Appearance76 As Infragistics.Win.Appearance
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
        Dim Appearance78 As Infragistics.Win.Appearance
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetPicture")
        Dim Appearance80 As Infragistics.Win.Appearance
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsMaintained")
        Dim Appearance82 As Infragistics.Win.Appearance
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetDueBackDate")
        Dim Appearance84 As Infragistics.Win.Appearance
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
        Dim Appearance86 As Infragistics.Win.Appearance
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNextMaintenance")
        Dim Appearance88 As Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'UltraGridColumn29
        '
        Appearance30 = New Infragistics.Win.Appearance
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn29.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn29.Header.Caption = StringResources.eaAssetAssetIDDescription
        UltraGridColumn29.Width = 99
        Appearance30.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn29.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn29.PromptChar = " "c
        UltraGridColumn29.Format = ""
        UltraGridColumn29.CellAppearance = Appearance30
        UltraGridColumn29.Hidden = True
        '
        'UltraGridColumn31
        '
        Appearance32 = New Infragistics.Win.Appearance
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn31.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn31.Header.Caption = StringResources.eaAssetSiteIDDescription
        UltraGridColumn31.Width = 99
        Appearance32.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn31.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn31.PromptChar = " "c
        UltraGridColumn31.Format = ""
        UltraGridColumn31.CellAppearance = Appearance32
        '
        'UltraGridColumn35
        '
        Appearance36 = New Infragistics.Win.Appearance
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn35.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn35.Header.Caption = StringResources.eaAssetLocationIDDescription
        UltraGridColumn35.Width = 99
        Appearance36.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn35.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn35.PromptChar = " "c
        UltraGridColumn35.Format = ""
        UltraGridColumn35.CellAppearance = Appearance36
        '
        'UltraGridColumn37
        '
        Appearance38 = New Infragistics.Win.Appearance
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn37.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn37.Header.Caption = StringResources.eaAssetDepartmentIDDescription
        UltraGridColumn37.Width = 105
        Appearance38.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn37.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn37.PromptChar = " "c
        UltraGridColumn37.Format = ""
        UltraGridColumn37.CellAppearance = Appearance38
        '
        'UltraGridColumn39
        '
        Appearance40 = New Infragistics.Win.Appearance
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn39.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn39.Header.Caption = StringResources.eaAssetAssetSerialNoDescription
        UltraGridColumn39.Width = 296
        UltraGridColumn39.Format = ""
        UltraGridColumn39.CellAppearance = Appearance40
        '
        'UltraGridColumn41
        '
        Appearance42 = New Infragistics.Win.Appearance
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn41.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn41.Header.Caption = StringResources.eaAssetConditionIDDescription
        UltraGridColumn41.Width = 99
        Appearance42.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn41.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn41.PromptChar = " "c
        UltraGridColumn41.Format = ""
        UltraGridColumn41.CellAppearance = Appearance42
        '
        'UltraGridColumn43
        '
        Appearance44 = New Infragistics.Win.Appearance
        UltraGridColumn43.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn43.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn43.Header.Caption = StringResources.eaAssetAssetAdditionalInfoDescription
        UltraGridColumn43.Width = 296
        UltraGridColumn43.Format = ""
        UltraGridColumn43.CellAppearance = Appearance44
        '
        'UltraGridColumn45
        '
        Appearance46 = New Infragistics.Win.Appearance
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn45.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn45.Header.Caption = StringResources.eaAssetMaintenanceIDDescription
        UltraGridColumn45.Width = 112
        Appearance46.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn45.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn45.PromptChar = " "c
        UltraGridColumn45.Format = ""
        UltraGridColumn45.CellAppearance = Appearance46
        '
        'UltraGridColumn86
        '
        Appearance87 = New Infragistics.Win.Appearance
        UltraGridColumn86.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn86.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn86.Header.Caption = StringResources.eaAssetAssetUserDefined1Description
        UltraGridColumn86.Width = 296
        UltraGridColumn86.Format = ""
        UltraGridColumn86.CellAppearance = Appearance87
        '
        'UltraGridColumn21
        '
        Appearance22 = New Infragistics.Win.Appearance
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn21.Header.Caption = StringResources.eaAssetAssetUserDefined3Description
        UltraGridColumn21.Width = 296
        UltraGridColumn21.Format = ""
        UltraGridColumn21.CellAppearance = Appearance22
        '
        'UltraGridColumn47
        '
        Appearance48 = New Infragistics.Win.Appearance
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn47.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn47.Header.Caption = StringResources.eaAssetAssetUserDefined2Description
        UltraGridColumn47.Width = 296
        UltraGridColumn47.Format = ""
        UltraGridColumn47.CellAppearance = Appearance48
        '
        'UltraGridColumn49
        '
        Appearance50 = New Infragistics.Win.Appearance
        UltraGridColumn49.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn49.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn49.Header.Caption = StringResources.eaAssetAssetUserDefined4Description
        UltraGridColumn49.Width = 296
        UltraGridColumn49.Format = ""
        UltraGridColumn49.CellAppearance = Appearance50
        '
        'UltraGridColumn51
        '
        Appearance52 = New Infragistics.Win.Appearance
        UltraGridColumn51.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn51.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn51.Header.Caption = StringResources.eaAssetAssetUserDefined5Description
        UltraGridColumn51.Width = 296
        UltraGridColumn51.Format = ""
        UltraGridColumn51.CellAppearance = Appearance52
        '
        'UltraGridColumn53
        '
        Appearance54 = New Infragistics.Win.Appearance
        UltraGridColumn53.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn53.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn53.Header.Caption = StringResources.eaAssetAssetUserDefined6Description
        UltraGridColumn53.Width = 296
        UltraGridColumn53.Format = ""
        UltraGridColumn53.CellAppearance = Appearance54
        '
        'UltraGridColumn55
        '
        Appearance56 = New Infragistics.Win.Appearance
        UltraGridColumn55.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn55.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn55.Header.Caption = StringResources.eaAssetAssetUserDefined7Description
        UltraGridColumn55.Width = 105
        Appearance56.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn55.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn55.PromptChar = " "c
        UltraGridColumn55.Format = ""
        UltraGridColumn55.CellAppearance = Appearance56
        '
        'UltraGridColumn57
        '
        Appearance58 = New Infragistics.Win.Appearance
        UltraGridColumn57.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn57.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn57.Header.Caption = StringResources.eaAssetAssetUserDefined8Description
        UltraGridColumn57.Width = 105
        Appearance58.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn57.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn57.PromptChar = " "c
        UltraGridColumn57.Format = ""
        UltraGridColumn57.CellAppearance = Appearance58
        '
        'UltraGridColumn59
        '
        Appearance60 = New Infragistics.Win.Appearance
        UltraGridColumn59.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn59.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn59.Header.Caption = StringResources.eaAssetAssetUserDefined9Description
        UltraGridColumn59.Width = 105
        Appearance60.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn59.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn59.PromptChar = " "c
        UltraGridColumn59.Format = ""
        UltraGridColumn59.CellAppearance = Appearance60
        '
        'UltraGridColumn61
        '
        Appearance62 = New Infragistics.Win.Appearance
        UltraGridColumn61.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn61.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn61.Header.Caption = StringResources.eaAssetAssetUserDefined10Description
        UltraGridColumn61.Width = 112
        Appearance62.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn61.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn61.PromptChar = " "c
        UltraGridColumn61.Format = ""
        UltraGridColumn61.CellAppearance = Appearance62
        '
        'UltraGridColumn63
        '
        Appearance64 = New Infragistics.Win.Appearance
        UltraGridColumn63.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn63.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn63.Header.Caption = StringResources.eaAssetAssetUserDefined11Description
        UltraGridColumn63.Width = 156
        UltraGridColumn63.MinValue = System.DateTime.MinValue
        UltraGridColumn63.MaxValue = System.DateTime.MaxValue
        UltraGridColumn63.Format = "d"
        UltraGridColumn63.CellAppearance = Appearance64
        '
        'UltraGridColumn65
        '
        Appearance66 = New Infragistics.Win.Appearance
        UltraGridColumn65.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn65.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn65.Header.Caption = StringResources.eaAssetAssetUserDefined12Description
        UltraGridColumn65.Width = 156
        UltraGridColumn65.MinValue = System.DateTime.MinValue
        UltraGridColumn65.MaxValue = System.DateTime.MaxValue
        UltraGridColumn65.Format = "d"
        UltraGridColumn65.CellAppearance = Appearance66
        '
        'UltraGridColumn67
        '
        Appearance68 = New Infragistics.Win.Appearance
        UltraGridColumn67.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn67.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn67.Header.Caption = StringResources.eaAssetAssetUserDefined13Description
        UltraGridColumn67.Width = 156
        UltraGridColumn67.MinValue = System.DateTime.MinValue
        UltraGridColumn67.MaxValue = System.DateTime.MaxValue
        UltraGridColumn67.Format = "d"
        UltraGridColumn67.CellAppearance = Appearance68
        '
        'UltraGridColumn69
        '
        Appearance70 = New Infragistics.Win.Appearance
        UltraGridColumn69.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn69.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn69.Header.Caption = StringResources.eaAssetAssetUserDefined14Description
        UltraGridColumn69.Width = 156
        UltraGridColumn69.MinValue = System.DateTime.MinValue
        UltraGridColumn69.MaxValue = System.DateTime.MaxValue
        UltraGridColumn69.Format = "d"
        UltraGridColumn69.CellAppearance = Appearance70
        '
        'UltraGridColumn71
        '
        Appearance72 = New Infragistics.Win.Appearance
        UltraGridColumn71.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn71.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn71.Header.Caption = StringResources.eaAssetAssetUserDefined15Description
        UltraGridColumn71.Width = 156
        UltraGridColumn71.MinValue = System.DateTime.MinValue
        UltraGridColumn71.MaxValue = System.DateTime.MaxValue
        UltraGridColumn71.Format = "d"
        UltraGridColumn71.CellAppearance = Appearance72
        '
        'UltraGridColumn73
        '
        Appearance74 = New Infragistics.Win.Appearance
        UltraGridColumn73.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn73.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn73.Header.Caption = StringResources.eaAssetAssetTypeIDDescription
        UltraGridColumn73.Width = 105
        Appearance74.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn73.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn73.PromptChar = " "c
        UltraGridColumn73.Format = ""
        UltraGridColumn73.CellAppearance = Appearance74
        '
        'UltraGridColumn75
        '
        Appearance76 = New Infragistics.Win.Appearance
        UltraGridColumn75.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn75.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn75.Header.Caption = StringResources.eaAssetAssetNoDescription
        UltraGridColumn75.Width = 296
        UltraGridColumn75.Format = ""
        UltraGridColumn75.CellAppearance = Appearance76
        '
        'UltraGridColumn77
        '
        Appearance78 = New Infragistics.Win.Appearance
        UltraGridColumn77.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn77.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn77.Header.Caption = StringResources.eaAssetAssetIsDisposedDescription
        UltraGridColumn77.Width = 135
        UltraGridColumn77.Format = ""
        UltraGridColumn77.CellAppearance = Appearance78
        '
        'UltraGridColumn79
        '
        Appearance80 = New Infragistics.Win.Appearance
        UltraGridColumn79.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn79.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn79.Header.Caption = StringResources.eaAssetAssetPictureDescription
        UltraGridColumn79.Width = 156
        UltraGridColumn79.Format = ""
        UltraGridColumn79.CellAppearance = Appearance80
        '
        'UltraGridColumn81
        '
        Appearance82 = New Infragistics.Win.Appearance
        UltraGridColumn81.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn81.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn81.Header.Caption = StringResources.eaAssetAssetIsMaintainedDescription
        UltraGridColumn81.Width = 149
        UltraGridColumn81.Format = ""
        UltraGridColumn81.CellAppearance = Appearance82
        '
        'UltraGridColumn83
        '
        Appearance84 = New Infragistics.Win.Appearance
        UltraGridColumn83.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn83.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn83.Header.Caption = StringResources.eaAssetAssetDueBackDateDescription
        UltraGridColumn83.Width = 149
        UltraGridColumn83.MinValue = System.DateTime.MinValue
        UltraGridColumn83.MaxValue = System.DateTime.MaxValue
        UltraGridColumn83.Format = "d"
        UltraGridColumn83.CellAppearance = Appearance84
        '
        'UltraGridColumn85
        '
        Appearance86 = New Infragistics.Win.Appearance
        UltraGridColumn85.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn85.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn85.Header.Caption = StringResources.eaAssetAssetIsCheckedOutDescription
        UltraGridColumn85.Width = 156
        UltraGridColumn85.Format = ""
        UltraGridColumn85.CellAppearance = Appearance86
        '
        'UltraGridColumn87
        '
        Appearance88 = New Infragistics.Win.Appearance
        UltraGridColumn87.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn87.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn87.Header.Caption = StringResources.eaAssetAssetNextMaintenanceDescription
        UltraGridColumn87.Width = 170
        UltraGridColumn87.MinValue = System.DateTime.MinValue
        UltraGridColumn87.MaxValue = System.DateTime.MaxValue
        UltraGridColumn87.Format = "d"
        UltraGridColumn87.CellAppearance = Appearance88
        '
        'UltraGridBand1
        '
        UltraGridBand1.Columns.Add(UltraGridColumn31)
        UltraGridColumn31.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn35)
        UltraGridColumn35.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn37)
        UltraGridColumn37.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn39)
        UltraGridColumn39.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn41)
        UltraGridColumn41.Header.VisiblePosition = 4
        UltraGridBand1.Columns.Add(UltraGridColumn43)
        UltraGridColumn43.Header.VisiblePosition = 5
        UltraGridBand1.Columns.Add(UltraGridColumn45)
        UltraGridColumn45.Header.VisiblePosition = 6
        UltraGridBand1.Columns.Add(UltraGridColumn86)
        UltraGridColumn86.Header.VisiblePosition = 7
        UltraGridBand1.Columns.Add(UltraGridColumn21)
        UltraGridColumn21.Header.VisiblePosition = 8
        UltraGridBand1.Columns.Add(UltraGridColumn47)
        UltraGridColumn47.Header.VisiblePosition = 9
        UltraGridBand1.Columns.Add(UltraGridColumn49)
        UltraGridColumn49.Header.VisiblePosition = 10
        UltraGridBand1.Columns.Add(UltraGridColumn51)
        UltraGridColumn51.Header.VisiblePosition = 11
        UltraGridBand1.Columns.Add(UltraGridColumn53)
        UltraGridColumn53.Header.VisiblePosition = 12
        UltraGridBand1.Columns.Add(UltraGridColumn55)
        UltraGridColumn55.Header.VisiblePosition = 13
        UltraGridBand1.Columns.Add(UltraGridColumn57)
        UltraGridColumn57.Header.VisiblePosition = 14
        UltraGridBand1.Columns.Add(UltraGridColumn59)
        UltraGridColumn59.Header.VisiblePosition = 15
        UltraGridBand1.Columns.Add(UltraGridColumn61)
        UltraGridColumn61.Header.VisiblePosition = 16
        UltraGridBand1.Columns.Add(UltraGridColumn63)
        UltraGridColumn63.Header.VisiblePosition = 17
        UltraGridBand1.Columns.Add(UltraGridColumn65)
        UltraGridColumn65.Header.VisiblePosition = 18
        UltraGridBand1.Columns.Add(UltraGridColumn67)
        UltraGridColumn67.Header.VisiblePosition = 19
        UltraGridBand1.Columns.Add(UltraGridColumn69)
        UltraGridColumn69.Header.VisiblePosition = 20
        UltraGridBand1.Columns.Add(UltraGridColumn71)
        UltraGridColumn71.Header.VisiblePosition = 21
        UltraGridBand1.Columns.Add(UltraGridColumn73)
        UltraGridColumn73.Header.VisiblePosition = 22
        UltraGridBand1.Columns.Add(UltraGridColumn75)
        UltraGridColumn75.Header.VisiblePosition = 23
        UltraGridBand1.Columns.Add(UltraGridColumn77)
        UltraGridColumn77.Header.VisiblePosition = 24
        UltraGridBand1.Columns.Add(UltraGridColumn79)
        UltraGridColumn79.Header.VisiblePosition = 25
        UltraGridBand1.Columns.Add(UltraGridColumn81)
        UltraGridColumn81.Header.VisiblePosition = 26
        UltraGridBand1.Columns.Add(UltraGridColumn83)
        UltraGridColumn83.Header.VisiblePosition = 27
        UltraGridBand1.Columns.Add(UltraGridColumn85)
        UltraGridColumn85.Header.VisiblePosition = 28
        UltraGridBand1.Columns.Add(UltraGridColumn87)
        UltraGridColumn87.Header.VisiblePosition = 29
        UltraGridBand1.Columns.Add(UltraGridColumn29)
        UltraGridColumn29.Header.VisiblePosition = 30
        '
        'userControlDataGrideaAsset
        '
        Me.userControlDataGrideaAsset.Visible = True
        Me.userControlDataGrideaAsset.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaAsset.Name = "userControlDataGrideaAsset"
        Me.userControlDataGrideaAsset.Tag = "eaAsset"
        Me.userControlDataGrideaAsset.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaAsset.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaAsset.FillAtStartup = False
        Me.userControlDataGrideaAsset.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaAsset.InitializeRow, AddressOf eaAssetUserDataGrid_InitializeRow
        Me.userControlDataGrideaAsset.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'eaAssetUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaAsset})
        Me.Name = "eaAssetUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf eaAssetUserDataGrid_Load
        CType(Me.userControlDataGrideaAsset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
