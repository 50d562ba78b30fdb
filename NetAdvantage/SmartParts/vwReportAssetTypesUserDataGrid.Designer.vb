Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DeKlarit.Win.Helper

Namespace SmartParts

    Partial Class vwReportAssetTypesUserDataGrid
        Inherits System.Windows.Forms.UserControl

        Private components As System.ComponentModel.IContainer = Nothing

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                'Required by the Windows Form Designer
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.

        Private userControlDataGridvwReportAssetTypes As NetAdvantage.Controls.vwReportAssetTypesDataGrid
        Private Sub InitializeComponent()
            Me.userControlDataGridvwReportAssetTypes = New NetAdvantage.Controls.vwReportAssetTypesDataGrid
            CType(Me.userControlDataGridvwReportAssetTypes, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'userControlDataGridvwReportAssetTypes
            '
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetType", -1)
            Dim UltraGridColumnAssetTypeName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
            Dim UltraGridColumnAssetTypeDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
            Dim UltraGridColumnCompanyName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyName")
            Dim UltraGridColumnAssetTypeIsActive As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeIsActive")

            Me.SuspendLayout()

            Dim AppearanceAssetTypeName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            UltraGridColumnAssetTypeName.CellActivation = Activation.NoEdit
            UltraGridColumnAssetTypeName.ButtonDisplayStyle = ButtonDisplayStyle.OnCellActivate
            UltraGridColumnAssetTypeName.Header.Caption = StringResources.vwReportAssetTypesAssetTypeNameDescription
            UltraGridColumnAssetTypeName.Width = 296
            UltraGridColumnAssetTypeName.Format = ""
            UltraGridColumnAssetTypeName.CellAppearance = AppearanceAssetTypeName

            Dim AppearanceAssetTypeDescription As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            UltraGridColumnAssetTypeDescription.CellActivation = Activation.NoEdit
            UltraGridColumnAssetTypeDescription.ButtonDisplayStyle = ButtonDisplayStyle.OnCellActivate
            UltraGridColumnAssetTypeDescription.Header.Caption = StringResources.vwReportAssetTypesAssetTypeDescriptionDescription
            UltraGridColumnAssetTypeDescription.Width = 296
            UltraGridColumnAssetTypeDescription.Format = ""
            UltraGridColumnAssetTypeDescription.CellAppearance = AppearanceAssetTypeDescription

            Dim AppearanceCompanyName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            UltraGridColumnCompanyName.CellActivation = Activation.NoEdit
            UltraGridColumnCompanyName.ButtonDisplayStyle = ButtonDisplayStyle.OnCellActivate
            UltraGridColumnCompanyName.Header.Caption = StringResources.vwReportAssetTypesCompanyNameDescription
            UltraGridColumnCompanyName.Width = 296
            UltraGridColumnCompanyName.Format = ""
            UltraGridColumnCompanyName.CellAppearance = AppearanceCompanyName

            Dim AppearanceAssetTypeIsActive As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            UltraGridColumnAssetTypeIsActive.CellActivation = Activation.NoEdit
            UltraGridColumnAssetTypeIsActive.ButtonDisplayStyle = ButtonDisplayStyle.OnCellActivate
            UltraGridColumnAssetTypeIsActive.Header.Caption = StringResources.vwReportAssetTypesAssetTypeIsActiveDescription
            UltraGridColumnAssetTypeIsActive.Width = 156
            UltraGridColumnAssetTypeIsActive.Format = ""
            UltraGridColumnAssetTypeIsActive.CellAppearance = AppearanceAssetTypeIsActive

            UltraGridBand1.Columns.Add(UltraGridColumnAssetTypeName)
            UltraGridColumnAssetTypeName.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(UltraGridColumnAssetTypeDescription)
            UltraGridColumnAssetTypeDescription.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(UltraGridColumnCompanyName)
            UltraGridColumnCompanyName.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(UltraGridColumnAssetTypeIsActive)
            UltraGridColumnAssetTypeIsActive.Header.VisiblePosition = 3

            Me.userControlDataGridvwReportAssetTypes.Visible = True
            Me.userControlDataGridvwReportAssetTypes.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwReportAssetTypes.Name = "userControlDataGridvwReportAssetTypes"
            Me.userControlDataGridvwReportAssetTypes.Tag = "eaAssetType"
            Me.userControlDataGridvwReportAssetTypes.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridvwReportAssetTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridvwReportAssetTypes.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwReportAssetTypes.FillAtStartup = False
            Me.userControlDataGridvwReportAssetTypes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridvwReportAssetTypes.InitializeRow, AddressOf vwReportAssetTypesUserDataGrid_InitializeRow
            Me.userControlDataGridvwReportAssetTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)

            '
            'vwReportAssetTypes
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportAssetTypes})
            Me.Name = "vwReportAssetTypesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf vwReportAssetTypesUserDataGrid_Load
            CType(Me.userControlDataGridvwReportAssetTypes, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub

    End Class

End Namespace
