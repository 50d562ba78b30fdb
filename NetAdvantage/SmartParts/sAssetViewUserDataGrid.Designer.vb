Namespace SmartParts
Partial Class sAssetViewUserDataGrid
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

    'Required by the Windows.Forms Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGridsAssetView As NetAdvantage.Controls.sAssetViewDataGrid

    'NOTE: The following procedure is required by the Windows.Forms Form Designer
    'It can be modified using the Windows.Forms Form Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridsAssetView = New NetAdvantage.Controls.sAssetViewDataGrid
        CType(Me.userControlDataGridsAssetView, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim ColAssetCategoryDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance24 As Infragistics.Win.Appearance
        Dim ColAssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim ColAssetIsCheckedOut As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance17 As Infragistics.Win.Appearance
        Dim ColAssetIsDisposed As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance32 As Infragistics.Win.Appearance
        Dim ColAssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance22 As Infragistics.Win.Appearance
        Dim ColAssetSerialNo As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance28 As Infragistics.Win.Appearance
        Dim ColConditionDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance27 As Infragistics.Win.Appearance
        Dim ColDepartmentName As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance30 As Infragistics.Win.Appearance
        Dim ColLocationName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim ColSiteName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
        ColConditionDescription = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
        ColAssetSerialNo = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        ColDepartmentName = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
        ColAssetCategoryDescription = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        ColAssetNo = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        ColAssetIsDisposed = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
        ColAssetIsCheckedOut = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
        Me.SuspendLayout()
        '
        'ColAssetID
        '
        Appearance3 = New Infragistics.Win.Appearance
        ColAssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColAssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColAssetID.Header.Caption = StringResources.sAssetViewAssetIDDescription
        ColAssetID.Width = 99
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
        ColAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        ColAssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ColAssetID.Format = ""
        ColAssetID.CellAppearance = Appearance3
        '
        'ColLocationName
        '
        Appearance4 = New Infragistics.Win.Appearance
        ColLocationName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColLocationName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColLocationName.Header.Caption = StringResources.sAssetViewLocationNameDescription
        ColLocationName.Width = 296
        ColLocationName.Format = ""
        ColLocationName.CellAppearance = Appearance4
        '
        'ColSiteName
        '
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        ColSiteName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColSiteName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColSiteName.Header.Caption = StringResources.sAssetViewSiteNameDescription
        ColSiteName.Width = 296
        ColSiteName.Format = ""
        ColSiteName.CellAppearance = Appearance19
        '
        'ColConditionDescription
        '
        Appearance27 = New Infragistics.Win.Appearance
        ColConditionDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColConditionDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColConditionDescription.Header.Caption = StringResources.sAssetViewConditionDescriptionDescription
        ColConditionDescription.Width = 296
        ColConditionDescription.Format = ""
        ColConditionDescription.CellAppearance = Appearance27
        '
        'ColAssetSerialNo
        '
        Appearance28 = New Infragistics.Win.Appearance
        ColAssetSerialNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColAssetSerialNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColAssetSerialNo.Header.Caption = StringResources.sAssetViewAssetSerialNoDescription
        ColAssetSerialNo.Width = 296
        ColAssetSerialNo.Format = ""
        ColAssetSerialNo.CellAppearance = Appearance28
        '
        'ColDepartmentName
        '
        Appearance30 = New Infragistics.Win.Appearance
        ColDepartmentName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColDepartmentName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColDepartmentName.Header.Caption = StringResources.sAssetViewDepartmentNameDescription
        ColDepartmentName.Width = 296
        ColDepartmentName.Format = ""
        ColDepartmentName.CellAppearance = Appearance30
        '
        'ColAssetCategoryDescription
        '
        Appearance24 = New Infragistics.Win.Appearance
        ColAssetCategoryDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColAssetCategoryDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColAssetCategoryDescription.Header.Caption = StringResources.sAssetViewAssetCategoryDescriptionDescription
        ColAssetCategoryDescription.Width = 296
        ColAssetCategoryDescription.Format = ""
        ColAssetCategoryDescription.CellAppearance = Appearance24
        '
        'ColAssetNo
        '
        Appearance22 = New Infragistics.Win.Appearance
        ColAssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColAssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColAssetNo.Header.Caption = StringResources.sAssetViewAssetNoDescription
        ColAssetNo.Width = 296
        ColAssetNo.Format = ""
        ColAssetNo.CellAppearance = Appearance22
        '
        'ColAssetIsDisposed
        '
        Appearance32 = New Infragistics.Win.Appearance
        ColAssetIsDisposed.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColAssetIsDisposed.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColAssetIsDisposed.Header.Caption = StringResources.sAssetViewAssetIsDisposedDescription
        ColAssetIsDisposed.Width = 135
        ColAssetIsDisposed.Format = ""
        ColAssetIsDisposed.CellAppearance = Appearance32
        '
        'ColAssetIsCheckedOut
        '
        Appearance17 = New Infragistics.Win.Appearance
        ColAssetIsCheckedOut.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        ColAssetIsCheckedOut.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColAssetIsCheckedOut.Header.Caption = StringResources.sAssetViewAssetIsCheckedOutDescription
        ColAssetIsCheckedOut.Width = 156
        ColAssetIsCheckedOut.Format = ""
        ColAssetIsCheckedOut.CellAppearance = Appearance17
        '
        'Band0
        '
        Band0.Columns.Add(ColAssetID)
        ColAssetID.Header.VisiblePosition = 0
        Band0.Columns.Add(ColLocationName)
        ColLocationName.Header.VisiblePosition = 1
        Band0.Columns.Add(ColSiteName)
        ColSiteName.Header.VisiblePosition = 2
        Band0.Columns.Add(ColConditionDescription)
        ColConditionDescription.Header.VisiblePosition = 3
        Band0.Columns.Add(ColAssetSerialNo)
        ColAssetSerialNo.Header.VisiblePosition = 4
        Band0.Columns.Add(ColDepartmentName)
        ColDepartmentName.Header.VisiblePosition = 5
        Band0.Columns.Add(ColAssetCategoryDescription)
        ColAssetCategoryDescription.Header.VisiblePosition = 6
        Band0.Columns.Add(ColAssetNo)
        ColAssetNo.Header.VisiblePosition = 7
        Band0.Columns.Add(ColAssetIsDisposed)
        ColAssetIsDisposed.Header.VisiblePosition = 8
        Band0.Columns.Add(ColAssetIsCheckedOut)
        ColAssetIsCheckedOut.Header.VisiblePosition = 9
        '
        'userControlDataGridsAssetView
        '
        Me.userControlDataGridsAssetView.Visible = True
        Me.userControlDataGridsAssetView.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsAssetView.Name = "userControlDataGridsAssetView"
        Me.userControlDataGridsAssetView.Tag = "eaAsset"
        Me.userControlDataGridsAssetView.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridsAssetView.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridsAssetView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsAssetView.FillAtStartup = False
        Me.userControlDataGridsAssetView.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridsAssetView.InitializeRow, AddressOf sAssetViewUserDataGrid_InitializeRow
        '
        'sAssetViewUserDataGrid
        '
        Me.userControlDataGridsAssetView.DisplayLayout.BandsSerializer.Add(Band0)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {userControlDataGridsAssetView})
        Me.Name = "sAssetViewUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf sAssetViewUserDataGrid_Load
        CType(Me.userControlDataGridsAssetView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
