Namespace SmartParts
    Partial Class sMaintenanceEntryUserDataGrid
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
        Private components As System.ComponentModel.IContainer = Nothing

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private userControlDataGridsMaintenanceEntry As NetAdvantage.Controls.sMaintenanceEntryDataGrid
        Private Sub InitializeComponent()
            '
            'userControlDataGridsMaintenanceEntry
            '
            Me.userControlDataGridsMaintenanceEntry = New NetAdvantage.Controls.sMaintenanceEntryDataGrid()
            CType(Me.userControlDataGridsMaintenanceEntry, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
            Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance1 As Infragistics.Win.Appearance
            Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
            Dim Appearance2 As Infragistics.Win.Appearance
            Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance3 As Infragistics.Win.Appearance
            Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance4 As Infragistics.Win.Appearance
            Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance5 As Infragistics.Win.Appearance
            Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance6 As Infragistics.Win.Appearance
            Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance7 As Infragistics.Win.Appearance
            Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance8 As Infragistics.Win.Appearance
            Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance9 As Infragistics.Win.Appearance
            Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
            Dim Appearance10 As Infragistics.Win.Appearance
            Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim Appearance11 As Infragistics.Win.Appearance
            Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
            UltraGridColumn6 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
            UltraGridColumn9 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
            UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
            UltraGridColumn5 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
            UltraGridColumn7 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
            UltraGridColumn8 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
            UltraGridColumn3 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
            UltraGridColumn11 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursDescription")
            UltraGridColumn4 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
            Me.SuspendLayout()
            '
            'userControlDataGridsMaintenanceEntry
            '
            Appearance2 = New Infragistics.Win.Appearance
            UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn2.Header.Caption = StringResources.sMaintenanceEntryAssetIDDescription
            UltraGridColumn2.Width = 99
            Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn2.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn2.PromptChar = " "c
            UltraGridColumn2.Format = ""
            UltraGridColumn2.CellAppearance = Appearance2
            Appearance10 = New Infragistics.Win.Appearance
            UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn10.Header.Caption = StringResources.sMaintenanceEntryLocationNameDescription
            UltraGridColumn10.Width = 296
            UltraGridColumn10.Format = ""
            UltraGridColumn10.CellAppearance = Appearance10
            Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn12.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn12.Header.Caption = StringResources.sMaintenanceEntrySiteNameDescription
            UltraGridColumn12.Width = 296
            UltraGridColumn12.Format = ""
            UltraGridColumn12.CellAppearance = Appearance12
            Appearance6 = New Infragistics.Win.Appearance
            UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn6.Header.Caption = StringResources.sMaintenanceEntryAssetSerialNoDescription
            UltraGridColumn6.Width = 296
            UltraGridColumn6.Format = ""
            UltraGridColumn6.CellAppearance = Appearance6
            Appearance9 = New Infragistics.Win.Appearance
            UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn9.Header.Caption = StringResources.sMaintenanceEntryDepartmentNameDescription
            UltraGridColumn9.Width = 296
            UltraGridColumn9.Format = ""
            UltraGridColumn9.CellAppearance = Appearance9
            Appearance1 = New Infragistics.Win.Appearance
            UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn1.Header.Caption = StringResources.sMaintenanceEntryAssetCategoryDescriptionDescription
            UltraGridColumn1.Width = 296
            UltraGridColumn1.Format = ""
            UltraGridColumn1.CellAppearance = Appearance1
            Appearance5 = New Infragistics.Win.Appearance
            UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn5.Header.Caption = StringResources.sMaintenanceEntryAssetNoDescription
            UltraGridColumn5.Width = 296
            UltraGridColumn5.Format = ""
            UltraGridColumn5.CellAppearance = Appearance5
            Appearance7 = New Infragistics.Win.Appearance
            UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn7.Header.Caption = StringResources.sMaintenanceEntryAssetTypeNameDescription
            UltraGridColumn7.Width = 296
            UltraGridColumn7.Format = ""
            UltraGridColumn7.CellAppearance = Appearance7
            Appearance8 = New Infragistics.Win.Appearance
            UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn8.Header.Caption = StringResources.sMaintenanceEntryConditionDescriptionDescription
            UltraGridColumn8.Width = 296
            UltraGridColumn8.Format = ""
            UltraGridColumn8.CellAppearance = Appearance8
            Appearance3 = New Infragistics.Win.Appearance
            UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn3.Header.Caption = StringResources.sMaintenanceEntryAssetIsCheckedOutDescription
            UltraGridColumn3.Width = 156
            UltraGridColumn3.Format = ""
            UltraGridColumn3.CellAppearance = Appearance3
            Appearance11 = New Infragistics.Win.Appearance
            UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn11.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn11.Header.Caption = StringResources.sMaintenanceEntryMaintenanceOccursDescriptionDescription
            UltraGridColumn11.Width = 296
            UltraGridColumn11.Format = ""
            UltraGridColumn11.CellAppearance = Appearance11
            Appearance4 = New Infragistics.Win.Appearance
            UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn4.Header.Caption = StringResources.sMaintenanceEntryAssetIsDisposedDescription
            UltraGridColumn4.Width = 135
            UltraGridColumn4.Format = ""
            UltraGridColumn4.CellAppearance = Appearance4
            UltraGridBand1.Columns.Add(UltraGridColumn2)
            UltraGridColumn2.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(UltraGridColumn10)
            UltraGridColumn10.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(UltraGridColumn12)
            UltraGridColumn12.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(UltraGridColumn6)
            UltraGridColumn6.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(UltraGridColumn9)
            UltraGridColumn9.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(UltraGridColumn1)
            UltraGridColumn1.Header.VisiblePosition = 5
            UltraGridBand1.Columns.Add(UltraGridColumn5)
            UltraGridColumn5.Header.VisiblePosition = 6
            UltraGridBand1.Columns.Add(UltraGridColumn7)
            UltraGridColumn7.Header.VisiblePosition = 7
            UltraGridBand1.Columns.Add(UltraGridColumn8)
            UltraGridColumn8.Header.VisiblePosition = 8
            UltraGridBand1.Columns.Add(UltraGridColumn3)
            UltraGridColumn3.Header.VisiblePosition = 9
            UltraGridBand1.Columns.Add(UltraGridColumn11)
            UltraGridColumn11.Header.VisiblePosition = 10
            UltraGridBand1.Columns.Add(UltraGridColumn4)
            UltraGridColumn4.Header.VisiblePosition = 11
            Me.userControlDataGridsMaintenanceEntry.Visible = True
            Me.userControlDataGridsMaintenanceEntry.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridsMaintenanceEntry.Name = "userControlDataGridsMaintenanceEntry"
            Me.userControlDataGridsMaintenanceEntry.Tag = "eaAsset"
            Me.userControlDataGridsMaintenanceEntry.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridsMaintenanceEntry.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridsMaintenanceEntry.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridsMaintenanceEntry.FillAtStartup = False
            Me.userControlDataGridsMaintenanceEntry.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridsMaintenanceEntry.InitializeRow, AddressOf Me.sMaintenanceEntryUserDataGrid_InitializeRow
            Me.userControlDataGridsMaintenanceEntry.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsMaintenanceEntry})
            Me.Name = "sMaintenanceEntryUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.sMaintenanceEntryUserDataGrid_Load
            CType(Me.userControlDataGridsMaintenanceEntry, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
