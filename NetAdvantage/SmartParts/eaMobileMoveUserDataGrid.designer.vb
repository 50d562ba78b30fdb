Namespace SmartParts
Partial Public Class eaMobileMoveUserDataGrid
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
		Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.userControlDataGrideaMobileMove = New NetAdvantage.Controls.eaMobileMoveDataGrid
        CType(Me.userControlDataGrideaMobileMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim eaMobileMove_0 As New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileMove", -1)
        Dim eaMobileMove_eaMobileMoveAssetNo As New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveAssetNo")
        Dim eaMobileMove_eaMobileMoveID As New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveID")
        Dim eaMobileMove_eaMobileMoveAssetNo_appearance As New Infragistics.Win.Appearance
        Dim eaMobileMove_eaMobileMoveID_appearance As New Infragistics.Win.Appearance
        Dim eaMobileMove_eaMobileMoveLocationCode As New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveLocationCode")
        Dim eaMobileMove_eaMobileMoveLocationCode_appearance As New Infragistics.Win.Appearance
        Dim eaMobileMove_eaMobileMoveSiteCode As New Infragistics.Win.UltraWinGrid.UltraGridColumn("eaMobileMoveSiteCode")
        Dim eaMobileMove_eaMobileMoveSiteCode_appearance As New Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'userControlDataGrideaMobileMove
        '
        Me.userControlDataGrideaMobileMove.Visible = True
        Me.userControlDataGrideaMobileMove.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMobileMove.Name = "userControlDataGrideaMobileMove"
        Me.userControlDataGrideaMobileMove.Tag = "eaMobileMove"
        Me.userControlDataGrideaMobileMove.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMobileMove.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMobileMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileMove.FillAtStartup = False
        Me.userControlDataGrideaMobileMove.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaMobileMove.InitializeRow, AddressOf Me.eaMobileMoveUserDataGrid_InitializeRow
        '
        'eaMobileMove
        '
        eaMobileMove_0.Columns.Add(eaMobileMove_eaMobileMoveAssetNo)
        eaMobileMove_eaMobileMoveAssetNo.Header.VisiblePosition = 0
        eaMobileMove_0.Columns.Add(eaMobileMove_eaMobileMoveLocationCode)
        eaMobileMove_eaMobileMoveLocationCode.Header.VisiblePosition = 1
        eaMobileMove_0.Columns.Add(eaMobileMove_eaMobileMoveSiteCode)
        eaMobileMove_eaMobileMoveSiteCode.Header.VisiblePosition = 2
        eaMobileMove_0.Columns.Add(eaMobileMove_eaMobileMoveID)
        eaMobileMove_eaMobileMoveID.Header.VisiblePosition = 3
        Me.userControlDataGrideaMobileMove.DisplayLayout.BandsSerializer.Add(eaMobileMove_0)
        '
        'eaMobileMove_eaMobileMoveAssetNo
        '
        eaMobileMove_eaMobileMoveAssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMove_eaMobileMoveAssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        eaMobileMove_eaMobileMoveAssetNo.Header.Caption = StringResources.eaMobileMoveeaMobileMoveAssetNoDescription
        eaMobileMove_eaMobileMoveAssetNo.Width = 296
        eaMobileMove_eaMobileMoveAssetNo.Format = ""
        eaMobileMove_eaMobileMoveAssetNo.CellAppearance = eaMobileMove_eaMobileMoveAssetNo_appearance
        '
        'eaMobileMove_eaMobileMoveID
        '
        eaMobileMove_eaMobileMoveID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMove_eaMobileMoveID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        eaMobileMove_eaMobileMoveID.Header.Caption = StringResources.eaMobileMoveeaMobileMoveIDDescription
        eaMobileMove_eaMobileMoveID.Width = 132
        eaMobileMove_eaMobileMoveID_appearance.TextHAlign = Infragistics.Win.HAlign.Right
        eaMobileMove_eaMobileMoveID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        eaMobileMove_eaMobileMoveID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        eaMobileMove_eaMobileMoveID.Format = ""
        eaMobileMove_eaMobileMoveID.CellAppearance = eaMobileMove_eaMobileMoveID_appearance
        eaMobileMove_eaMobileMoveID.Hidden = True
        '
        'eaMobileMove_eaMobileMoveLocationCode
        '
        eaMobileMove_eaMobileMoveLocationCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMove_eaMobileMoveLocationCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        eaMobileMove_eaMobileMoveLocationCode.Header.Caption = StringResources.eaMobileMoveeaMobileMoveLocationCodeDescription
        eaMobileMove_eaMobileMoveLocationCode.Width = 296
        eaMobileMove_eaMobileMoveLocationCode.Format = ""
        eaMobileMove_eaMobileMoveLocationCode.CellAppearance = eaMobileMove_eaMobileMoveLocationCode_appearance
        '
        'eaMobileMove_eaMobileMoveSiteCode
        '
        eaMobileMove_eaMobileMoveSiteCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        eaMobileMove_eaMobileMoveSiteCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
        eaMobileMove_eaMobileMoveSiteCode.Header.Caption = StringResources.eaMobileMoveeaMobileMoveSiteCodeDescription
        eaMobileMove_eaMobileMoveSiteCode.Width = 296
        eaMobileMove_eaMobileMoveSiteCode.Format = ""
        eaMobileMove_eaMobileMoveSiteCode.CellAppearance = eaMobileMove_eaMobileMoveSiteCode_appearance
        '
        'eaMobileMoveUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileMove})
        Me.Name = "eaMobileMoveUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaMobileMoveUserDataGrid_Load
        CType(Me.userControlDataGrideaMobileMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Private userControlDataGrideaMobileMove As NetAdvantage.Controls.eaMobileMoveDataGrid


End Class
End Namespace
