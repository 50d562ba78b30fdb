Namespace SmartParts
Partial Public Class eaMobileNewAssetTypeUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Private userControlDataGrideaMobileNewAssetType As NetAdvantage.Controls.eaMobileNewAssetTypeDataGrid

    '
    'This method is required for Windows Form Designer support.
    'Do not change the method contents inside the source code editor. The Forms designer might
    ' not be able to load this method if it was changed manually.

    Private Sub InitializeComponent()
        Me.userControlDataGrideaMobileNewAssetType = New NetAdvantage.Controls.eaMobileNewAssetTypeDataGrid
        CType(Me.userControlDataGrideaMobileNewAssetType, System.ComponentModel.ISupportInitialize).BeginInit()

        'Create the UltraGridColumn objects because we need to modify some properties.
        Dim eaMobileNewAssetType_band_0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileNewAssetType", -1)
        Dim eaMobileNewAssetType_AssetCategoryID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
        Dim eaMobileNewAssetType_NewAssetTypeBarcode_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetTypeBarcode")
        Dim eaMobileNewAssetType_NewAssetTypeDescription_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewAssetTypeDescription")
        Dim eaMobileNewAssetType_NewCODuration_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NewCODuration")
        Dim eaMobileNewAssetType_MobileNewAssetTypeID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileNewAssetTypeID")

        Me.SuspendLayout()
        '
        'eaMobileNewAssetType_MobileNewAssetTypeID_col
        '
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        eaMobileNewAssetType_MobileNewAssetTypeID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        eaMobileNewAssetType_MobileNewAssetTypeID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaMobileNewAssetType_MobileNewAssetTypeID_col.Header.Caption = StringResources.eaMobileNewAssetTypeMobileNewAssetTypeIDDescription
        eaMobileNewAssetType_MobileNewAssetTypeID_col.Width = 180
        Appearance14.TextHAlign = Infragistics.Win.HAlign.Right
        eaMobileNewAssetType_MobileNewAssetTypeID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaMobileNewAssetType_MobileNewAssetTypeID_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaMobileNewAssetType_MobileNewAssetTypeID_col.Format = ""
        eaMobileNewAssetType_MobileNewAssetTypeID_col.CellAppearance = Appearance14
        eaMobileNewAssetType_MobileNewAssetTypeID_col.Hidden = True
        '
        'eaMobileNewAssetType_NewAssetTypeBarcode_col
        '
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        eaMobileNewAssetType_NewAssetTypeBarcode_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        eaMobileNewAssetType_NewAssetTypeBarcode_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaMobileNewAssetType_NewAssetTypeBarcode_col.Header.Caption = StringResources.eaMobileNewAssetTypeNewAssetTypeBarcodeDescription
        eaMobileNewAssetType_NewAssetTypeBarcode_col.Width = 296
        eaMobileNewAssetType_NewAssetTypeBarcode_col.Format = ""
        eaMobileNewAssetType_NewAssetTypeBarcode_col.CellAppearance = Appearance15
        '
        'eaMobileNewAssetType_NewAssetTypeDescription_col
        '
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        eaMobileNewAssetType_NewAssetTypeDescription_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        eaMobileNewAssetType_NewAssetTypeDescription_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaMobileNewAssetType_NewAssetTypeDescription_col.Header.Caption = StringResources.eaMobileNewAssetTypeNewAssetTypeDescriptionDescription
        eaMobileNewAssetType_NewAssetTypeDescription_col.Width = 296
        eaMobileNewAssetType_NewAssetTypeDescription_col.Format = ""
        eaMobileNewAssetType_NewAssetTypeDescription_col.CellAppearance = Appearance16
        '
        'eaMobileNewAssetType_NewCODuration_col
        '
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        eaMobileNewAssetType_NewCODuration_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        eaMobileNewAssetType_NewCODuration_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaMobileNewAssetType_NewCODuration_col.Header.Caption = StringResources.eaMobileNewAssetTypeNewCODurationDescription
        eaMobileNewAssetType_NewCODuration_col.Width = 119
        Appearance17.TextHAlign = Infragistics.Win.HAlign.Right
        eaMobileNewAssetType_NewCODuration_col.MaskInput = "{LOC}-nnnnn"
        eaMobileNewAssetType_NewCODuration_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaMobileNewAssetType_NewCODuration_col.Format = ""
        eaMobileNewAssetType_NewCODuration_col.CellAppearance = Appearance17
        '
        'eaMobileNewAssetType_AssetCategoryID_col
        '
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        eaMobileNewAssetType_AssetCategoryID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        eaMobileNewAssetType_AssetCategoryID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        eaMobileNewAssetType_AssetCategoryID_col.Header.Caption = StringResources.eaMobileNewAssetTypeAssetCategoryIDDescription
        eaMobileNewAssetType_AssetCategoryID_col.Width = 132
        Appearance18.TextHAlign = Infragistics.Win.HAlign.Right
        eaMobileNewAssetType_AssetCategoryID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaMobileNewAssetType_AssetCategoryID_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaMobileNewAssetType_AssetCategoryID_col.Format = ""
        eaMobileNewAssetType_AssetCategoryID_col.CellAppearance = Appearance18

        'Add UltraGridColumn objects to UltraGridBand
        eaMobileNewAssetType_band_0.Columns.Add(eaMobileNewAssetType_NewAssetTypeBarcode_col)
        eaMobileNewAssetType_NewAssetTypeBarcode_col.Header.VisiblePosition = 0
        eaMobileNewAssetType_band_0.Columns.Add(eaMobileNewAssetType_NewAssetTypeDescription_col)
        eaMobileNewAssetType_NewAssetTypeDescription_col.Header.VisiblePosition = 1
        eaMobileNewAssetType_band_0.Columns.Add(eaMobileNewAssetType_NewCODuration_col)
        eaMobileNewAssetType_NewCODuration_col.Header.VisiblePosition = 2
        eaMobileNewAssetType_band_0.Columns.Add(eaMobileNewAssetType_AssetCategoryID_col)
        eaMobileNewAssetType_AssetCategoryID_col.Header.VisiblePosition = 3
        eaMobileNewAssetType_band_0.Columns.Add(eaMobileNewAssetType_MobileNewAssetTypeID_col)
        eaMobileNewAssetType_MobileNewAssetTypeID_col.Header.VisiblePosition = 4

        'userControlDataGrideaMobileNewAssetType
        '
        Me.userControlDataGrideaMobileNewAssetType.Visible = True
        Me.userControlDataGrideaMobileNewAssetType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMobileNewAssetType.Name = "userControlDataGrideaMobileNewAssetType"
        Me.userControlDataGrideaMobileNewAssetType.Tag = "eaMobileNewAssetType"
        Me.userControlDataGrideaMobileNewAssetType.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMobileNewAssetType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMobileNewAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileNewAssetType.FillAtStartup = False
        Me.userControlDataGrideaMobileNewAssetType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        'Add event handler for the InitializeRow event.
        AddHandler Me.userControlDataGrideaMobileNewAssetType.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf eaMobileNewAssetTypeUserDataGrid_InitializeRow)

        'You must add the band to the DisplayLayout.BandsSerializer collection 
        'after setting all properties on the band and its related objects.
        Me.userControlDataGrideaMobileNewAssetType.DisplayLayout.BandsSerializer.Add(eaMobileNewAssetType_band_0)

        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileNewAssetType})

        '
        'eaMobileNewAssetTypeUserDataGrid
        '
        Me.Name = "eaMobileNewAssetTypeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, New System.EventHandler(AddressOf eaMobileNewAssetTypeUserDataGrid_Load)
        CType(Me.userControlDataGrideaMobileNewAssetType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Dim components As System.ComponentModel.IContainer = Nothing

End Class
End Namespace
