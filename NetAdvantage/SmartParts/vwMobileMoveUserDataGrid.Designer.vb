Namespace SmartParts
Partial Class vwMobileMoveUserDataGrid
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

    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGridvwMobileMove As Global.NetAdvantage.Controls.vwMobileMoveDataGrid

    Private Sub InitializeComponent()

        Me.userControlDataGridvwMobileMove = New NetAdvantage.Controls.vwMobileMoveDataGrid
        CType(Me.userControlDataGridvwMobileMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim eaMobileMove_Band As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileMove", -1)
        Dim eaMobileMoveID_ColumnAppearance As Infragistics.Win.Appearance
        Dim eaMobileMoveAssetNo_ColumnAppearance As Infragistics.Win.Appearance
        Dim eaMobileMoveLocationCode_ColumnAppearance As Infragistics.Win.Appearance
        Dim eaMobileMoveSiteCode_ColumnAppearance As Infragistics.Win.Appearance

        eaMobileMoveID_ColumnAppearance = New Infragistics.Win.Appearance
        Dim eaMobileMoveID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveID")
        eaMobileMoveAssetNo_ColumnAppearance = New Infragistics.Win.Appearance
        Dim eaMobileMoveAssetNo_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveAssetNo")
        eaMobileMoveSiteCode_ColumnAppearance = New Infragistics.Win.Appearance
        Dim eaMobileMoveSiteCode_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveSiteCode")
        eaMobileMoveLocationCode_ColumnAppearance = New Infragistics.Win.Appearance
        Dim eaMobileMoveLocationCode_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveLocationCode")
        Me.SuspendLayout()
        '
        'userControlDataGridvwMobileMove
        '

        '
        ' Columns MobileMoveID 
        '
        eaMobileMoveID_ColumnAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        eaMobileMoveID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMoveID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        eaMobileMoveID_Column.Header.Caption = Global.NetAdvantage.StringResources.vwMobileMoveeaMobileMoveIDDescription
        eaMobileMoveID_Column.Width = 132
        eaMobileMoveID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaMobileMoveID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaMobileMoveID_Column.Format = ""
        eaMobileMoveID_Column.CellAppearance = eaMobileMoveID_ColumnAppearance

        '
        ' Columns MobileMoveAssetNo 
        '
        eaMobileMoveAssetNo_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMoveAssetNo_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        eaMobileMoveAssetNo_Column.Header.Caption = Global.NetAdvantage.StringResources.vwMobileMoveeaMobileMoveAssetNoDescription
        eaMobileMoveAssetNo_Column.Width = 296
        eaMobileMoveAssetNo_Column.Format = ""
        eaMobileMoveAssetNo_Column.CellAppearance = eaMobileMoveAssetNo_ColumnAppearance

        '
        ' Columns MobileMoveSiteCode 
        '
        eaMobileMoveSiteCode_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMoveSiteCode_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        eaMobileMoveSiteCode_Column.Header.Caption = Global.NetAdvantage.StringResources.vwMobileMoveeaMobileMoveSiteCodeDescription
        eaMobileMoveSiteCode_Column.Width = 296
        eaMobileMoveSiteCode_Column.Format = ""
        eaMobileMoveSiteCode_Column.CellAppearance = eaMobileMoveSiteCode_ColumnAppearance

        '
        ' Columns MobileMoveLocationCode 
        '
        eaMobileMoveLocationCode_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMoveLocationCode_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        eaMobileMoveLocationCode_Column.Header.Caption = Global.NetAdvantage.StringResources.vwMobileMoveeaMobileMoveLocationCodeDescription
        eaMobileMoveLocationCode_Column.Width = 296
        eaMobileMoveLocationCode_Column.Format = ""
        eaMobileMoveLocationCode_Column.CellAppearance = eaMobileMoveLocationCode_ColumnAppearance

        eaMobileMove_Band.Columns.Add(eaMobileMoveID_Column)
        eaMobileMoveID_Column.Header.VisiblePosition = 0
        eaMobileMove_Band.Columns.Add(eaMobileMoveAssetNo_Column)
        eaMobileMoveAssetNo_Column.Header.VisiblePosition = 1
        eaMobileMove_Band.Columns.Add(eaMobileMoveSiteCode_Column)
        eaMobileMoveSiteCode_Column.Header.VisiblePosition = 2
        eaMobileMove_Band.Columns.Add(eaMobileMoveLocationCode_Column)
        eaMobileMoveLocationCode_Column.Header.VisiblePosition = 3
        Me.userControlDataGridvwMobileMove.Visible = True
        Me.userControlDataGridvwMobileMove.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwMobileMove.Name = "userControlDataGridvwMobileMove"
        Me.userControlDataGridvwMobileMove.Tag = "eaMobileMove"
        Me.userControlDataGridvwMobileMove.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwMobileMove.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwMobileMove.FillAtStartup = False
        Me.userControlDataGridvwMobileMove.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwMobileMove.InitializeRow, AddressOf Me.vwMobileMoveUserDataGrid_InitializeRow
        Me.userControlDataGridvwMobileMove.DisplayLayout.BandsSerializer.Add(eaMobileMove_Band)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwMobileMove})
        Me.Name = "vwMobileMoveUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)


        AddHandler Me.Load, AddressOf Me.vwMobileMoveUserDataGrid_Load
        CType(Me.userControlDataGridvwMobileMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
