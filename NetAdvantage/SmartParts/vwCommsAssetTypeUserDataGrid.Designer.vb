Namespace SmartParts
Partial Class vwCommsAssetTypeUserDataGrid
    Inherits System.Windows.Forms.UserControl

    ' UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private userControlDataGridvwCommsAssetType As NetAdvantage.Controls.vwCommsAssetTypeDataGrid

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwCommsAssetType = New NetAdvantage.Controls.vwCommsAssetTypeDataGrid
        CType(Me.userControlDataGridvwCommsAssetType, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim eaAssetType As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetType", -1)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        Dim Appearance72 As Infragistics.Win.Appearance
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim Appearance79 As Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
        Dim Appearance73 As Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeCheckoutLength")
        Dim Appearance74 As Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'userControlDataGridvwCommsAssetType
        '
        Appearance72 = New Infragistics.Win.Appearance
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        UltraGridColumn8.Header.Caption = StringResources.vwCommsAssetTypeAssetTypeNameDescription
        UltraGridColumn8.Width = 296
        UltraGridColumn8.Format = ""
        UltraGridColumn8.CellAppearance = Appearance72
        Appearance79 = New Infragistics.Win.Appearance
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        UltraGridColumn9.Header.Caption = StringResources.vwCommsAssetTypeAssetTypeDescriptionDescription
        UltraGridColumn9.Width = 296
        UltraGridColumn9.Format = ""
        UltraGridColumn9.CellAppearance = Appearance79
        Appearance73 = New Infragistics.Win.Appearance
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        UltraGridColumn6.Header.Caption = StringResources.vwCommsAssetTypeAssetCategoryIDDescription
        UltraGridColumn6.Width = 132
        Appearance73.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn6.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn6.Format = ""
        UltraGridColumn6.CellAppearance = Appearance73
        Appearance74 = New Infragistics.Win.Appearance
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        UltraGridColumn7.Header.Caption = StringResources.vwCommsAssetTypeAssetTypeCheckoutLengthDescription
        UltraGridColumn7.Width = 193
        Appearance74.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn7.MaskInput = "{LOC}-nnnnn"
        UltraGridColumn7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn7.Format = ""
        UltraGridColumn7.CellAppearance = Appearance74
        eaAssetType.Columns.Add(UltraGridColumn8)
        UltraGridColumn8.Header.VisiblePosition = 0
        eaAssetType.Columns.Add(UltraGridColumn9)
        UltraGridColumn9.Header.VisiblePosition = 1
        eaAssetType.Columns.Add(UltraGridColumn6)
        UltraGridColumn6.Header.VisiblePosition = 2
        eaAssetType.Columns.Add(UltraGridColumn7)
        UltraGridColumn7.Header.VisiblePosition = 3
        Me.userControlDataGridvwCommsAssetType.Visible = True
        Me.userControlDataGridvwCommsAssetType.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwCommsAssetType.Name = "userControlDataGridvwCommsAssetType"
        Me.userControlDataGridvwCommsAssetType.Tag = "eaAssetType"
        Me.userControlDataGridvwCommsAssetType.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwCommsAssetType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwCommsAssetType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwCommsAssetType.FillAtStartup = False
        Me.userControlDataGridvwCommsAssetType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'vwCommsAssetTypeUserDataGrid
        '

        AddHandler Me.userControlDataGridvwCommsAssetType.InitializeRow, AddressOf Me.vwCommsAssetTypeUserDataGrid_InitializeRow
        Me.userControlDataGridvwCommsAssetType.DisplayLayout.BandsSerializer.Add(eaAssetType)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwCommsAssetType})
        Me.Name = "vwCommsAssetTypeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwCommsAssetTypeUserDataGrid_Load
        CType(Me.userControlDataGridvwCommsAssetType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
