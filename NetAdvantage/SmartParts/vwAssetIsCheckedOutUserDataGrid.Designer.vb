Option Strict Off
Option Explicit On 

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports NetAdvantage.Controls

Namespace SmartParts
Partial Class vwAssetIsCheckedOutUserDataGrid

#Region "Variables"
    Private userControlDataGridvwAssetIsCheckedOut As NetAdvantage.Controls.vwAssetIsCheckedOutDataGrid

#End Region

    Private components As System.ComponentModel.IContainer = Nothing

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.userControlDataGridvwAssetIsCheckedOut = New NetAdvantage.Controls.vwAssetIsCheckedOutDataGrid
        CType(Me.userControlDataGridvwAssetIsCheckedOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim Band_0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim UltraGridColumn907 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10133 As Infragistics.Win.Appearance
        Dim UltraGridColumn901 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance10123 As Infragistics.Win.Appearance
        Dim UltraGridColumn903 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10126 As Infragistics.Win.Appearance
        Dim UltraGridColumn906 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10132 As Infragistics.Win.Appearance
        Dim UltraGridColumn892 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10114 As Infragistics.Win.Appearance
        Dim UltraGridColumn900 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10122 As Infragistics.Win.Appearance
        Dim UltraGridColumn898 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10120 As Infragistics.Win.Appearance
        Dim UltraGridColumn891 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance10112 As Infragistics.Win.Appearance
        Dim UltraGridColumn935 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Dim Appearance10143 As Infragistics.Win.Appearance
        Dim UltraGridColumn936 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
        UltraGridColumn898 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
        UltraGridColumn900 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        UltraGridColumn891 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
        UltraGridColumn907 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        UltraGridColumn892 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        UltraGridColumn906 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsDisposed")
        UltraGridColumn903 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
        Me.SuspendLayout()
        '
        'Appearance10123
        '
        Appearance10123 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn901
        '
        UltraGridColumn901.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn901.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn901.Header.Caption = StringResources.vwAssetIsCheckedOutAssetIDDescription
        UltraGridColumn901.Width = 99
        Appearance10123.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn901.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn901.PromptChar = " "c
        UltraGridColumn901.Format = ""
        UltraGridColumn901.CellAppearance = Appearance10123
        '
        'Appearance10143
        '
        Appearance10143 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn935
        '
        UltraGridColumn935.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn935.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn935.Header.Caption = StringResources.vwAssetIsCheckedOutLocationNameDescription
        UltraGridColumn935.Width = 296
        UltraGridColumn935.Format = ""
        UltraGridColumn935.CellAppearance = Appearance10143
        '
        'Appearance10125
        '
        Dim Appearance10125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'UltraGridColumn936
        '
        UltraGridColumn936.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn936.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn936.Header.Caption = StringResources.vwAssetIsCheckedOutSiteNameDescription
        UltraGridColumn936.Width = 296
        UltraGridColumn936.Format = ""
        UltraGridColumn936.CellAppearance = Appearance10125
        '
        'Appearance10120
        '
        Appearance10120 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn898
        '
        UltraGridColumn898.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn898.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn898.Header.Caption = StringResources.vwAssetIsCheckedOutConditionDescriptionDescription
        UltraGridColumn898.Width = 296
        UltraGridColumn898.Format = ""
        UltraGridColumn898.CellAppearance = Appearance10120
        '
        'Appearance10122
        '
        Appearance10122 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn900
        '
        UltraGridColumn900.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn900.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn900.Header.Caption = StringResources.vwAssetIsCheckedOutAssetSerialNoDescription
        UltraGridColumn900.Width = 296
        UltraGridColumn900.Format = ""
        UltraGridColumn900.CellAppearance = Appearance10122
        '
        'Appearance10112
        '
        Appearance10112 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn891
        '
        UltraGridColumn891.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn891.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn891.Header.Caption = StringResources.vwAssetIsCheckedOutDepartmentNameDescription
        UltraGridColumn891.Width = 296
        UltraGridColumn891.Format = ""
        UltraGridColumn891.CellAppearance = Appearance10112
        '
        'Appearance10133
        '
        Appearance10133 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn907
        '
        UltraGridColumn907.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn907.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn907.Header.Caption = StringResources.vwAssetIsCheckedOutAssetCategoryDescriptionDescription
        UltraGridColumn907.Width = 296
        UltraGridColumn907.Format = ""
        UltraGridColumn907.CellAppearance = Appearance10133
        '
        'Appearance10114
        '
        Appearance10114 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn892
        '
        UltraGridColumn892.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn892.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn892.Header.Caption = StringResources.vwAssetIsCheckedOutAssetNoDescription
        UltraGridColumn892.Width = 296
        UltraGridColumn892.Format = ""
        UltraGridColumn892.CellAppearance = Appearance10114
        '
        'Appearance10132
        '
        Appearance10132 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn906
        '
        UltraGridColumn906.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn906.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn906.Header.Caption = StringResources.vwAssetIsCheckedOutAssetIsDisposedDescription
        UltraGridColumn906.Width = 135
        UltraGridColumn906.Format = ""
        UltraGridColumn906.CellAppearance = Appearance10132
        '
        'Appearance10126
        '
        Appearance10126 = New Infragistics.Win.Appearance
        '
        'UltraGridColumn903
        '
        UltraGridColumn903.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn903.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn903.Header.Caption = StringResources.vwAssetIsCheckedOutAssetIsCheckedOutDescription
        UltraGridColumn903.Width = 156
        UltraGridColumn903.Format = ""
        UltraGridColumn903.CellAppearance = Appearance10126
        '
        'Band_0
        '
        Band_0.Columns.Add(UltraGridColumn901)
        UltraGridColumn901.Header.VisiblePosition = 0
        Band_0.Columns.Add(UltraGridColumn935)
        UltraGridColumn935.Header.VisiblePosition = 1
        Band_0.Columns.Add(UltraGridColumn936)
        UltraGridColumn936.Header.VisiblePosition = 2
        Band_0.Columns.Add(UltraGridColumn898)
        UltraGridColumn898.Header.VisiblePosition = 3
        Band_0.Columns.Add(UltraGridColumn900)
        UltraGridColumn900.Header.VisiblePosition = 4
        Band_0.Columns.Add(UltraGridColumn891)
        UltraGridColumn891.Header.VisiblePosition = 5
        Band_0.Columns.Add(UltraGridColumn907)
        UltraGridColumn907.Header.VisiblePosition = 6
        Band_0.Columns.Add(UltraGridColumn892)
        UltraGridColumn892.Header.VisiblePosition = 7
        Band_0.Columns.Add(UltraGridColumn906)
        UltraGridColumn906.Header.VisiblePosition = 8
        Band_0.Columns.Add(UltraGridColumn903)
        UltraGridColumn903.Header.VisiblePosition = 9
        '
        'userControlDataGridvwAssetIsCheckedOut
        '
        Me.userControlDataGridvwAssetIsCheckedOut.Visible = True
        Me.userControlDataGridvwAssetIsCheckedOut.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAssetIsCheckedOut.Name = "userControlDataGridvwAssetIsCheckedOut"
        Me.userControlDataGridvwAssetIsCheckedOut.Tag = "eaAsset"
        Me.userControlDataGridvwAssetIsCheckedOut.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwAssetIsCheckedOut.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwAssetIsCheckedOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwAssetIsCheckedOut.FillAtStartup = False
        Me.userControlDataGridvwAssetIsCheckedOut.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

        AddHandler userControlDataGridvwAssetIsCheckedOut.InitializeRow, AddressOf Me.vwAssetIsCheckedOutUserDataGrid_InitializeRow

        Me.userControlDataGridvwAssetIsCheckedOut.DisplayLayout.BandsSerializer.Add(Band_0)
        '
        'vwAssetIsCheckedOutUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAssetIsCheckedOut})
        Me.Name = "vwAssetIsCheckedOutUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwAssetIsCheckedOutUserDataGrid_Load

        CType(Me.userControlDataGridvwAssetIsCheckedOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
