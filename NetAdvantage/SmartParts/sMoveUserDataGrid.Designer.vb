Imports DeKlarit.Resources

Namespace SmartParts
Partial Public Class sMoveUserDataGrid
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
    Private components As System.ComponentModel.IContainer

    Private userControlDataGridsMove As NetAdvantage.Controls.sMoveDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridsMove = New NetAdvantage.Controls.sMoveDataGrid
        CType(Me.userControlDataGridsMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAsset", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteName")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetSerialNo")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeName")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance

        '
        'UltraGridBand1
        '
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        '
        'Appearance1
        '
        Me.userControlDataGridsMove.SuspendLayout()

        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn1.Header.Caption = StringResources.sMoveAssetIDDescription
        UltraGridColumn1.Width = 99
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn1.PromptChar = " "
        UltraGridColumn1.Format = ""

        UltraGridColumn1.CellAppearance = Appearance1
        '
        'Appearance2
        '

        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn2.Header.Caption = StringResources.sMoveLocationNameDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""

        UltraGridColumn2.CellAppearance = Appearance2
        '
        'Appearance3
        '
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn3.Header.Caption = StringResources.sMoveSiteNameDescription
        UltraGridColumn3.Width = 296
        UltraGridColumn3.Format = ""

        UltraGridColumn3.CellAppearance = Appearance3
        '
        'Appearance4
        '

        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn4.Header.Caption = StringResources.sMoveAssetSerialNoDescription
        UltraGridColumn4.Width = 296
        UltraGridColumn4.Format = ""

        UltraGridColumn4.CellAppearance = Appearance4
        '
        'Appearance5
        '
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn5.Header.Caption = StringResources.sMoveDepartmentNameDescription
        UltraGridColumn5.Width = 296
        UltraGridColumn5.Format = ""

        UltraGridColumn5.CellAppearance = Appearance5
        '
        'Appearance6
        '
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn6.Header.Caption = StringResources.sMoveAssetCategoryDescriptionDescription
        UltraGridColumn6.Width = 296
        UltraGridColumn6.Format = ""

        UltraGridColumn6.CellAppearance = Appearance6
        '
        'Appearance7
        '

        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn7.Header.Caption = StringResources.sMoveAssetNoDescription
        UltraGridColumn7.Width = 296
        UltraGridColumn7.Format = ""

        UltraGridColumn7.CellAppearance = Appearance7
        '
        'Appearance8
        '

        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn8.Header.Caption = StringResources.sMoveAssetTypeNameDescription
        UltraGridColumn8.Width = 296
        UltraGridColumn8.Format = ""

        UltraGridColumn8.CellAppearance = Appearance8

        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.Header.VisiblePosition = 7
        '
        'userControlDataGridsMove
        '
        userControlDataGridsMove.Visible = True
        userControlDataGridsMove.Location = New System.Drawing.Point(0, 0)
        userControlDataGridsMove.Name = "userControlDataGridsMove"
        userControlDataGridsMove.Tag = StringResources.eaAssetBlock
        userControlDataGridsMove.Size = New System.Drawing.Size(512, 324)
        userControlDataGridsMove.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        userControlDataGridsMove.Dock = System.Windows.Forms.DockStyle.Fill
        userControlDataGridsMove.FillAtStartup = False
        userControlDataGridsMove.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

        AddHandler userControlDataGridsMove.InitializeRow, AddressOf Me.sMoveUserDataGrid_InitializeRow
        '
        'sMoveUserDataGrid
        '
        userControlDataGridsMove.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {userControlDataGridsMove})
        Me.Name = "sMoveUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)

        AddHandler Me.Load, AddressOf Me.sMoveUserDataGrid_Load

        CType(Me.userControlDataGridsMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.userControlDataGridsMove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
