Imports Infragistics.Win.UltraWinGrid

Namespace SmartParts
Partial Public Class vwAssetUserDataGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Private userControlDataGridvwAsset As NetAdvantage.Controls.vwAssetDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwAsset = New NetAdvantage.Controls.vwAssetDataGrid()
        CType(Me.userControlDataGridvwAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim eaAsset_Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim AssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SiteID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LocationID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationID")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DepartmentID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetSerialNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ConditionID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionID")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetAdditionalInfo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetAdditionalInfo")
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim MaintenanceID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceID")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined1")
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined2")
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined3")
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetIsDisposed As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined4")
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined5")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined6")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined7")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined8")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined9")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined10")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined11")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined12")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined13")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined14")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetUserDefined15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetUserDefined15")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeID")
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetPicture As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetPicture")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetIsMaintained As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsMaintained")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetDueBackDate As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetDueBackDate")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AssetIsCheckedOut As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'userControlDataGridvwAsset
        '
        Appearance44.TextHAlign = Infragistics.Win.HAlign.Right
        AssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetID.CellAppearance = Appearance44
        AssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetID.Header.Caption = StringResources.vwAssetAssetIDDescription
        AssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetID.Format = ""
        AssetID.Width = 99
        Appearance77.TextHAlign = Infragistics.Win.HAlign.Right
        SiteID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        SiteID.CellAppearance = Appearance77
        SiteID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        SiteID.Header.Caption = StringResources.vwAssetSiteIDDescription
        SiteID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        SiteID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        SiteID.Format = ""
        SiteID.Width = 99
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Right
        LocationID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        LocationID.CellAppearance = Appearance20
        LocationID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        LocationID.Header.Caption = StringResources.vwAssetLocationIDDescription
        LocationID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        LocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        LocationID.Format = ""
        LocationID.Width = 99
        Appearance21.TextHAlign = Infragistics.Win.HAlign.Right
        DepartmentID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        DepartmentID.CellAppearance = Appearance21
        DepartmentID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        DepartmentID.Header.Caption = StringResources.vwAssetDepartmentIDDescription
        DepartmentID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        DepartmentID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        DepartmentID.Format = ""
        DepartmentID.Width = 105
        AssetSerialNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetSerialNo.CellAppearance = Appearance28
        AssetSerialNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetSerialNo.Header.Caption = StringResources.vwAssetAssetSerialNoDescription
        AssetSerialNo.Format = ""
        AssetSerialNo.Width = 296
        Appearance55.TextHAlign = Infragistics.Win.HAlign.Right
        ConditionID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ConditionID.CellAppearance = Appearance55
        ConditionID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ConditionID.Header.Caption = StringResources.vwAssetConditionIDDescription
        ConditionID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        ConditionID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ConditionID.Format = ""
        ConditionID.Width = 99
        AssetAdditionalInfo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetAdditionalInfo.CellAppearance = Appearance47
        AssetAdditionalInfo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetAdditionalInfo.Header.Caption = StringResources.vwAssetAssetAdditionalInfoDescription
        AssetAdditionalInfo.Format = ""
        AssetAdditionalInfo.Width = 296
        Appearance49.TextHAlign = Infragistics.Win.HAlign.Right
        MaintenanceID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        MaintenanceID.CellAppearance = Appearance49
        MaintenanceID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        MaintenanceID.Header.Caption = StringResources.vwAssetMaintenanceIDDescription
        MaintenanceID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        MaintenanceID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        MaintenanceID.Format = ""
        MaintenanceID.Width = 112
        AssetUserDefined1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined1.CellAppearance = Appearance74
        AssetUserDefined1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined1.Header.Caption = StringResources.vwAssetAssetUserDefined1Description
        AssetUserDefined1.Format = ""
        AssetUserDefined1.Width = 296
        AssetUserDefined2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined2.CellAppearance = Appearance69
        AssetUserDefined2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined2.Header.Caption = StringResources.vwAssetAssetUserDefined2Description
        AssetUserDefined2.Format = ""
        AssetUserDefined2.Width = 296
        AssetUserDefined3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined3.CellAppearance = Appearance70
        AssetUserDefined3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined3.Header.Caption = StringResources.vwAssetAssetUserDefined3Description
        AssetUserDefined3.Format = ""
        AssetUserDefined3.Width = 296
        AssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetNo.CellAppearance = Appearance71
        AssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetNo.Header.Caption = StringResources.vwAssetAssetNoDescription
        AssetNo.Format = ""
        AssetNo.Width = 296
        AssetIsDisposed.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetIsDisposed.CellAppearance = Appearance73
        AssetIsDisposed.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetIsDisposed.Header.Caption = StringResources.vwAssetAssetIsDisposedDescription
        AssetIsDisposed.Format = ""
        AssetIsDisposed.Width = 135
        AssetUserDefined4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined4.CellAppearance = Appearance72
        AssetUserDefined4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined4.Header.Caption = StringResources.vwAssetAssetUserDefined4Description
        AssetUserDefined4.Format = ""
        AssetUserDefined4.Width = 296
        AssetUserDefined5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined5.CellAppearance = Appearance30
        AssetUserDefined5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined5.Header.Caption = StringResources.vwAssetAssetUserDefined5Description
        AssetUserDefined5.Format = ""
        AssetUserDefined5.Width = 296
        AssetUserDefined6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined6.CellAppearance = Appearance31
        AssetUserDefined6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined6.Header.Caption = StringResources.vwAssetAssetUserDefined6Description
        AssetUserDefined6.Format = ""
        AssetUserDefined6.Width = 296
        Appearance29.TextHAlign = Infragistics.Win.HAlign.Right
        AssetUserDefined7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined7.CellAppearance = Appearance29
        AssetUserDefined7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined7.Header.Caption = StringResources.vwAssetAssetUserDefined7Description
        AssetUserDefined7.MaskInput = "{LOC}-nnnnn"
        AssetUserDefined7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetUserDefined7.Format = ""
        AssetUserDefined7.Width = 105
        Appearance27.TextHAlign = Infragistics.Win.HAlign.Right
        AssetUserDefined8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined8.CellAppearance = Appearance27
        AssetUserDefined8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined8.Header.Caption = StringResources.vwAssetAssetUserDefined8Description
        AssetUserDefined8.MaskInput = "{LOC}-nnnnn"
        AssetUserDefined8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetUserDefined8.Format = ""
        AssetUserDefined8.Width = 105
        Appearance26.TextHAlign = Infragistics.Win.HAlign.Right
        AssetUserDefined9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined9.CellAppearance = Appearance26
        AssetUserDefined9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined9.Header.Caption = StringResources.vwAssetAssetUserDefined9Description
        AssetUserDefined9.MaskInput = "{LOC}-nnnnn"
        AssetUserDefined9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetUserDefined9.Format = ""
        AssetUserDefined9.Width = 105
        Appearance32.TextHAlign = Infragistics.Win.HAlign.Right
        AssetUserDefined10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined10.CellAppearance = Appearance32
        AssetUserDefined10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined10.Header.Caption = StringResources.vwAssetAssetUserDefined10Description
        AssetUserDefined10.MaskInput = "{LOC}-nnnnn"
        AssetUserDefined10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetUserDefined10.Format = ""
        AssetUserDefined10.Width = 112
        AssetUserDefined11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined11.CellAppearance = Appearance33
        AssetUserDefined11.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined11.Header.Caption = StringResources.vwAssetAssetUserDefined11Description
        AssetUserDefined11.Width = 156
        AssetUserDefined11.MaxValue = System.DateTime.MaxValue
        AssetUserDefined11.MinValue = System.DateTime.MinValue
        AssetUserDefined11.Format = "d"
        AssetUserDefined12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined12.CellAppearance = Appearance34
        AssetUserDefined12.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined12.Header.Caption = StringResources.vwAssetAssetUserDefined12Description
        AssetUserDefined12.Width = 156
        AssetUserDefined12.MaxValue = System.DateTime.MaxValue
        AssetUserDefined12.MinValue = System.DateTime.MinValue
        AssetUserDefined12.Format = "d"
        AssetUserDefined13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined13.CellAppearance = Appearance35
        AssetUserDefined13.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined13.Header.Caption = StringResources.vwAssetAssetUserDefined13Description
        AssetUserDefined13.Width = 156
        AssetUserDefined13.MaxValue = System.DateTime.MaxValue
        AssetUserDefined13.MinValue = System.DateTime.MinValue
        AssetUserDefined13.Format = "d"
        AssetUserDefined14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined14.CellAppearance = Appearance36
        AssetUserDefined14.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined14.Header.Caption = StringResources.vwAssetAssetUserDefined14Description
        AssetUserDefined14.Width = 156
        AssetUserDefined14.MaxValue = System.DateTime.MaxValue
        AssetUserDefined14.MinValue = System.DateTime.MinValue
        AssetUserDefined14.Format = "d"
        AssetUserDefined15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetUserDefined15.CellAppearance = Appearance37
        AssetUserDefined15.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetUserDefined15.Header.Caption = StringResources.vwAssetAssetUserDefined15Description
        AssetUserDefined15.Width = 156
        AssetUserDefined15.MaxValue = System.DateTime.MaxValue
        AssetUserDefined15.MinValue = System.DateTime.MinValue
        AssetUserDefined15.Format = "d"
        Appearance50.TextHAlign = Infragistics.Win.HAlign.Right
        AssetTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetTypeID.CellAppearance = Appearance50
        AssetTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetTypeID.Header.Caption = StringResources.vwAssetAssetTypeIDDescription
        AssetTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetTypeID.Format = ""
        AssetTypeID.Width = 105
        AssetPicture.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetPicture.CellAppearance = Appearance54
        AssetPicture.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetPicture.Header.Caption = StringResources.vwAssetAssetPictureDescription
        AssetPicture.Format = ""
        AssetPicture.Width = 156
        AssetIsMaintained.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetIsMaintained.CellAppearance = Appearance1
        AssetIsMaintained.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetIsMaintained.Header.Caption = StringResources.vwAssetAssetIsMaintainedDescription
        AssetIsMaintained.Format = ""
        AssetIsMaintained.Width = 149
        AssetDueBackDate.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetDueBackDate.CellAppearance = Appearance18
        AssetDueBackDate.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetDueBackDate.Header.Caption = StringResources.vwAssetAssetDueBackDateDescription
        AssetDueBackDate.MaxValue = System.DateTime.MaxValue
        AssetDueBackDate.MinValue = System.DateTime.MinValue
        AssetDueBackDate.Format = "d"
        AssetDueBackDate.Width = 149
        AssetIsCheckedOut.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        AssetIsCheckedOut.CellAppearance = Appearance45
        AssetIsCheckedOut.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetIsCheckedOut.Header.Caption = StringResources.vwAssetAssetIsCheckedOutDescription
        AssetIsCheckedOut.Format = ""
        AssetIsCheckedOut.Width = 156
        eaAsset_Band0.Columns.Add(AssetID)
        AssetID.Header.VisiblePosition = 0
        eaAsset_Band0.Columns.Add(SiteID)
        SiteID.Header.VisiblePosition = 1
        eaAsset_Band0.Columns.Add(LocationID)
        LocationID.Header.VisiblePosition = 2
        eaAsset_Band0.Columns.Add(DepartmentID)
        DepartmentID.Header.VisiblePosition = 3
        eaAsset_Band0.Columns.Add(AssetSerialNo)
        AssetSerialNo.Header.VisiblePosition = 4
        eaAsset_Band0.Columns.Add(ConditionID)
        ConditionID.Header.VisiblePosition = 5
        eaAsset_Band0.Columns.Add(AssetAdditionalInfo)
        AssetAdditionalInfo.Header.VisiblePosition = 6
        eaAsset_Band0.Columns.Add(MaintenanceID)
        MaintenanceID.Header.VisiblePosition = 7
        eaAsset_Band0.Columns.Add(AssetUserDefined1)
        AssetUserDefined1.Header.VisiblePosition = 8
        eaAsset_Band0.Columns.Add(AssetUserDefined2)
        AssetUserDefined2.Header.VisiblePosition = 9
        eaAsset_Band0.Columns.Add(AssetUserDefined3)
        AssetUserDefined3.Header.VisiblePosition = 10
        eaAsset_Band0.Columns.Add(AssetNo)
        AssetNo.Header.VisiblePosition = 11
        eaAsset_Band0.Columns.Add(AssetIsDisposed)
        AssetIsDisposed.Header.VisiblePosition = 12
        eaAsset_Band0.Columns.Add(AssetUserDefined4)
        AssetUserDefined4.Header.VisiblePosition = 13
        eaAsset_Band0.Columns.Add(AssetUserDefined5)
        AssetUserDefined5.Header.VisiblePosition = 14
        eaAsset_Band0.Columns.Add(AssetUserDefined6)
        AssetUserDefined6.Header.VisiblePosition = 15
        eaAsset_Band0.Columns.Add(AssetUserDefined7)
        AssetUserDefined7.Header.VisiblePosition = 16
        eaAsset_Band0.Columns.Add(AssetUserDefined8)
        AssetUserDefined8.Header.VisiblePosition = 17
        eaAsset_Band0.Columns.Add(AssetUserDefined9)
        AssetUserDefined9.Header.VisiblePosition = 18
        eaAsset_Band0.Columns.Add(AssetUserDefined10)
        AssetUserDefined10.Header.VisiblePosition = 19
        eaAsset_Band0.Columns.Add(AssetUserDefined11)
        AssetUserDefined11.Header.VisiblePosition = 20
        eaAsset_Band0.Columns.Add(AssetUserDefined12)
        AssetUserDefined12.Header.VisiblePosition = 21
        eaAsset_Band0.Columns.Add(AssetUserDefined13)
        AssetUserDefined13.Header.VisiblePosition = 22
        eaAsset_Band0.Columns.Add(AssetUserDefined14)
        AssetUserDefined14.Header.VisiblePosition = 23
        eaAsset_Band0.Columns.Add(AssetUserDefined15)
        AssetUserDefined15.Header.VisiblePosition = 24
        eaAsset_Band0.Columns.Add(AssetTypeID)
        AssetTypeID.Header.VisiblePosition = 25
        eaAsset_Band0.Columns.Add(AssetPicture)
        AssetPicture.Header.VisiblePosition = 26
        eaAsset_Band0.Columns.Add(AssetIsMaintained)
        AssetIsMaintained.Header.VisiblePosition = 27
        eaAsset_Band0.Columns.Add(AssetDueBackDate)
        AssetDueBackDate.Header.VisiblePosition = 28
        eaAsset_Band0.Columns.Add(AssetIsCheckedOut)
        AssetIsCheckedOut.Header.VisiblePosition = 29
        Me.userControlDataGridvwAsset.Visible = True
        Me.userControlDataGridvwAsset.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAsset.Name = "userControlDataGridvwAsset"
        Me.userControlDataGridvwAsset.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwAsset.Tag = "eaAsset"
        Me.userControlDataGridvwAsset.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwAsset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwAsset.FillAtStartup = False
        Me.userControlDataGridvwAsset.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwAsset.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.vwAssetUserDataGrid_InitializeRow)
        Me.userControlDataGridvwAsset.DisplayLayout.BandsSerializer.Add(eaAsset_Band0)
        '
        'vwAssetUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAsset})
        Me.Name = "vwAssetUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwAssetUserDataGrid_Load)
        CType(Me.userControlDataGridvwAsset, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
