Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports DeKlarit.Resources


Namespace SmartParts
Partial Class vwMaintenanceOverdueUserDataGrid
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

    Private userControlDataGridvwMaintenanceOverdue As NetAdvantage.Controls.vwMaintenanceOverdueDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwMaintenanceOverdue = New NetAdvantage.Controls.vwMaintenanceOverdueDataGrid()
        CType(Me.userControlDataGridvwMaintenanceOverdue, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim UltraGridColumn_AssetCategoryDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance36 As Infragistics.Win.Appearance
        Dim UltraGridColumn_AssetDueBackDate As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance42 As Infragistics.Win.Appearance
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim UltraGridColumn_AssetIsCheckedOut As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance41 As Infragistics.Win.Appearance
        Dim UltraGridColumn_AssetIsDisposed As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance43 As Infragistics.Win.Appearance
        Dim UltraGridColumn_AssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance37 As Infragistics.Win.Appearance
        Dim UltraGridColumn_AssetSerialNo As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance38 As Infragistics.Win.Appearance
        Dim UltraGridColumn_AssetTypeName As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance39 As Infragistics.Win.Appearance
        Dim UltraGridColumn_ConditionDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance40 As Infragistics.Win.Appearance
        Dim UltraGridColumn_DepartmentName As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance9 As Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Dim Appearance11 As Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
        UltraGridColumn_AssetSerialNo = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        UltraGridColumn_DepartmentName = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
        UltraGridColumn_AssetCategoryDescription = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        UltraGridColumn_AssetNo = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        UltraGridColumn_AssetTypeName = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        UltraGridColumn_ConditionDescription = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
        UltraGridColumn_AssetIsCheckedOut = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
        UltraGridColumn_AssetDueBackDate = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetDueBackDate")
        UltraGridColumn_AssetIsDisposed = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
        Me.SuspendLayout()
        '
        'userControlDataGridvwMaintenanceOverdue
        '
        Appearance7 = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.vwMaintenanceOverdueAssetIDDescription
        UltraGridColumn1.Width = 99
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance7
        Appearance11 = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.vwMaintenanceOverdueLocationNameDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance11
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.vwMaintenanceOverdueSiteNameDescription
        UltraGridColumn3.Width = 296
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance10
        Appearance38 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetSerialNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetSerialNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetSerialNo.Header.Caption = StringResources.vwMaintenanceOverdueAssetSerialNoDescription
        UltraGridColumn_AssetSerialNo.Width = 296
        UltraGridColumn_AssetSerialNo.Format = ""
        UltraGridColumn_AssetSerialNo.CellAppearance = Appearance38
        Appearance9 = New Infragistics.Win.Appearance
        UltraGridColumn_DepartmentName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_DepartmentName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_DepartmentName.Header.Caption = StringResources.vwMaintenanceOverdueDepartmentNameDescription
        UltraGridColumn_DepartmentName.Width = 296
        UltraGridColumn_DepartmentName.Format = ""
        UltraGridColumn_DepartmentName.CellAppearance = Appearance9
        Appearance36 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetCategoryDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetCategoryDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetCategoryDescription.Header.Caption = StringResources.vwMaintenanceOverdueAssetCategoryDescriptionDescription
        UltraGridColumn_AssetCategoryDescription.Width = 296
        UltraGridColumn_AssetCategoryDescription.Format = ""
        UltraGridColumn_AssetCategoryDescription.CellAppearance = Appearance36
        Appearance37 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetNo.Header.Caption = StringResources.vwMaintenanceOverdueAssetNoDescription
        UltraGridColumn_AssetNo.Width = 296
        UltraGridColumn_AssetNo.Format = ""
        UltraGridColumn_AssetNo.CellAppearance = Appearance37
        Appearance39 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetTypeName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetTypeName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetTypeName.Header.Caption = StringResources.vwMaintenanceOverdueAssetTypeNameDescription
        UltraGridColumn_AssetTypeName.Width = 296
        UltraGridColumn_AssetTypeName.Format = ""
        UltraGridColumn_AssetTypeName.CellAppearance = Appearance39
        Appearance40 = New Infragistics.Win.Appearance
        UltraGridColumn_ConditionDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_ConditionDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_ConditionDescription.Header.Caption = StringResources.vwMaintenanceOverdueConditionDescriptionDescription
        UltraGridColumn_ConditionDescription.Width = 296
        UltraGridColumn_ConditionDescription.Format = ""
        UltraGridColumn_ConditionDescription.CellAppearance = Appearance40
        Appearance41 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetIsCheckedOut.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetIsCheckedOut.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetIsCheckedOut.Header.Caption = StringResources.vwMaintenanceOverdueAssetIsCheckedOutDescription
        UltraGridColumn_AssetIsCheckedOut.Width = 156
        UltraGridColumn_AssetIsCheckedOut.Format = ""
        UltraGridColumn_AssetIsCheckedOut.CellAppearance = Appearance41
        Appearance42 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetDueBackDate.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetDueBackDate.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetDueBackDate.Header.Caption = StringResources.vwMaintenanceOverdueAssetDueBackDateDescription
        UltraGridColumn_AssetDueBackDate.Width = 149
        UltraGridColumn_AssetDueBackDate.MinValue = Date.MinValue
        UltraGridColumn_AssetDueBackDate.MaxValue = Date.MaxValue
        UltraGridColumn_AssetDueBackDate.Format = "d"
        UltraGridColumn_AssetDueBackDate.CellAppearance = Appearance42
        Appearance43 = New Infragistics.Win.Appearance
        UltraGridColumn_AssetIsDisposed.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn_AssetIsDisposed.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn_AssetIsDisposed.Header.Caption = StringResources.vwMaintenanceOverdueAssetIsDisposedDescription
        UltraGridColumn_AssetIsDisposed.Width = 135
        UltraGridColumn_AssetIsDisposed.Format = ""
        UltraGridColumn_AssetIsDisposed.CellAppearance = Appearance43
        UltraGridBand2.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridBand2.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridBand2.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetSerialNo)
        UltraGridColumn_AssetSerialNo.Header.VisiblePosition = 3
        UltraGridBand2.Columns.Add(UltraGridColumn_DepartmentName)
        UltraGridColumn_DepartmentName.Header.VisiblePosition = 4
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetCategoryDescription)
        UltraGridColumn_AssetCategoryDescription.Header.VisiblePosition = 5
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetNo)
        UltraGridColumn_AssetNo.Header.VisiblePosition = 6
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetTypeName)
        UltraGridColumn_AssetTypeName.Header.VisiblePosition = 7
        UltraGridBand2.Columns.Add(UltraGridColumn_ConditionDescription)
        UltraGridColumn_ConditionDescription.Header.VisiblePosition = 8
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetIsCheckedOut)
        UltraGridColumn_AssetIsCheckedOut.Header.VisiblePosition = 9
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetDueBackDate)
        UltraGridColumn_AssetDueBackDate.Header.VisiblePosition = 10
        UltraGridBand2.Columns.Add(UltraGridColumn_AssetIsDisposed)
        UltraGridColumn_AssetIsDisposed.Header.VisiblePosition = 11
        Me.userControlDataGridvwMaintenanceOverdue.Visible = True
        Me.userControlDataGridvwMaintenanceOverdue.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMaintenanceOverdue.Name = "userControlDataGridvwMaintenanceOverdue"
        Me.userControlDataGridvwMaintenanceOverdue.Tag = "eaAsset"
        Me.userControlDataGridvwMaintenanceOverdue.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwMaintenanceOverdue.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwMaintenanceOverdue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMaintenanceOverdue.FillAtStartup = False
        Me.userControlDataGridvwMaintenanceOverdue.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwMaintenanceOverdue.InitializeRow, AddressOf Me.vwMaintenanceOverdueUserDataGrid_InitializeRow
        Me.userControlDataGridvwMaintenanceOverdue.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        '
        'vwMaintenanceOverdueUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMaintenanceOverdue})
        Me.Name = "vwMaintenanceOverdueUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwMaintenanceOverdueUserDataGrid_Load
        CType(Me.userControlDataGridvwMaintenanceOverdue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
