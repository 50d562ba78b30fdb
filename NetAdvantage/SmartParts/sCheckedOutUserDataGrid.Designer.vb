Imports System.ComponentModel

Namespace SmartParts
Partial Class sCheckedOutUserDataGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.

    Private components As IContainer = Nothing

    Private userControlDataGridsCheckedOut As NetAdvantage.Controls.sCheckedOutDataGrid

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridsCheckedOut = New NetAdvantage.Controls.sCheckedOutDataGrid()
        CType(Me.userControlDataGridsCheckedOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetIsCheckedOut")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConditionDescription")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.SuspendLayout()
        '
        'UltraGridColumn1
        '
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.sCheckedOutAssetCategoryDescriptionDescription
        UltraGridColumn1.Width = 296
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance12
        '
        'UltraGridColumn2
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.sCheckedOutAssetIDDescription
        UltraGridColumn2.Width = 99
        UltraGridColumn2.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance1
        '
        'UltraGridColumn4
        '
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = StringResources.sCheckedOutAssetIsCheckedOutDescription
        UltraGridColumn4.Width = 156
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance2
        '
        'UltraGridColumn6
        '
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn6.Header.Caption = StringResources.sCheckedOutAssetNoDescription
        UltraGridColumn6.Width = 296
        UltraGridColumn6.Format = ""
        UltraGridColumn6.CellAppearance = Appearance6
        '
        'UltraGridColumn8
        '
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn8.Header.Caption = StringResources.sCheckedOutAssetTypeNameDescription
        UltraGridColumn8.Width = 296
        UltraGridColumn8.Format = ""
        UltraGridColumn8.CellAppearance = Appearance9
        '
        'UltraGridColumn10
        '
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn10.Header.Caption = StringResources.sCheckedOutConditionDescriptionDescription
        UltraGridColumn10.Width = 296
        UltraGridColumn10.Format = ""
        UltraGridColumn10.CellAppearance = Appearance11
        '
        'UltraGridColumn15
        '
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn15.Header.Caption = StringResources.sCheckedOutDepartmentNameDescription
        UltraGridColumn15.Width = 296
        UltraGridColumn15.Format = ""
        UltraGridColumn15.CellAppearance = Appearance16
        '
        'UltraGridColumn17
        '
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn17.Header.Caption = StringResources.sCheckedOutLocationNameDescription
        UltraGridColumn17.Width = 296
        UltraGridColumn17.Format = ""
        UltraGridColumn17.CellAppearance = Appearance3
        '
        'UltraGridColumn18
        '
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn18.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn18.Header.Caption = StringResources.sCheckedOutAssetSerialNoDescription
        UltraGridColumn18.Width = 296
        UltraGridColumn18.Format = ""
        UltraGridColumn18.CellAppearance = Appearance4
        '
        'UltraGridColumn19
        '
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn19.Header.Caption = StringResources.sCheckedOutSiteNameDescription
        UltraGridColumn19.Width = 296
        UltraGridColumn19.Format = ""
        UltraGridColumn19.CellAppearance = Appearance5
        '
        'UltraGridBand1
        '
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn17)
        UltraGridColumn17.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn19)
        UltraGridColumn19.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn18)
        UltraGridColumn18.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn15)
        UltraGridColumn15.Header.VisiblePosition = 4
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 5
        UltraGridBand1.Columns.Add(UltraGridColumn6)
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridBand1.Columns.Add(UltraGridColumn8)
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridBand1.Columns.Add(UltraGridColumn10)
        UltraGridColumn10.Header.VisiblePosition = 8
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 9
        '
        'userControlDataGridsCheckedOut
        '
        Me.userControlDataGridsCheckedOut.Visible = True
        Me.userControlDataGridsCheckedOut.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridsCheckedOut.Name = "userControlDataGridsCheckedOut"
        Me.userControlDataGridsCheckedOut.Tag = "eaAsset"
        Me.userControlDataGridsCheckedOut.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridsCheckedOut.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridsCheckedOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridsCheckedOut.FillAtStartup = False
        Me.userControlDataGridsCheckedOut.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridsCheckedOut.InitializeRow, AddressOf Me.sCheckedOutUserDataGrid_InitializeRow
        Me.userControlDataGridsCheckedOut.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'sCheckedOutUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsCheckedOut})
        Me.Name = "sCheckedOutUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.sCheckedOutUserDataGrid_Load
        CType(Me.userControlDataGridsCheckedOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
