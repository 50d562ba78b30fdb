Namespace SmartParts
Partial Class vwDiscrepancyUserDataGrid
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private userControlDataGridvwDiscrepancy As Controls.vwDiscrepancyDataGrid
    Private Sub InitializeComponent()
        Me.userControlDataGridvwDiscrepancy = New NetAdvantage.Controls.vwDiscrepancyDataGrid
        CType(Me.userControlDataGridvwDiscrepancy, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaDiscrepancy", -1)
        Dim DiscrepancyID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyID")
        Dim LocationID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationID")
        Dim SiteID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SiteID")
        Dim DiscrepancyStatusID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyStatusID")
        Dim DiscrepancyAssetNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyAssetNo")
        Dim DiscrepancyStatusDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiscrepancyStatusDescription")
        Me.SuspendLayout()
        '
        'DiscrepancyID
        '
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        DiscrepancyID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        DiscrepancyID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        DiscrepancyID.Header.Caption = StringResources.vwDiscrepancyDiscrepancyIDDescription
        DiscrepancyID.Width = 112
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        DiscrepancyID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        DiscrepancyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        DiscrepancyID.Format = ""
        DiscrepancyID.CellAppearance = Appearance1
        '
        'LocationID
        '
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        LocationID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        LocationID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        LocationID.Header.Caption = StringResources.vwDiscrepancyLocationIDDescription
        LocationID.Width = 99
        Appearance16.TextHAlign = Infragistics.Win.HAlign.Right
        LocationID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        LocationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        LocationID.Format = ""
        LocationID.CellAppearance = Appearance16
        '
        'SiteID
        '
        Dim Appearance1111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        SiteID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        SiteID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        SiteID.Header.Caption = StringResources.vwDiscrepancySiteIDDescription
        SiteID.Width = 99
        Appearance1111.TextHAlign = Infragistics.Win.HAlign.Right
        SiteID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        SiteID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        SiteID.Format = ""
        SiteID.CellAppearance = Appearance1111

        '
        'DiscrepancyStatusID
        '
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        DiscrepancyStatusID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        DiscrepancyStatusID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        DiscrepancyStatusID.Header.Caption = StringResources.vwDiscrepancyDiscrepancyStatusIDDescription
        DiscrepancyStatusID.Width = 159
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
        DiscrepancyStatusID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        DiscrepancyStatusID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        DiscrepancyStatusID.Format = ""
        DiscrepancyStatusID.CellAppearance = Appearance2
        '
        'DiscrepancyAssetNo
        '
        Dim Appearance3333 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        DiscrepancyAssetNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        DiscrepancyAssetNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        DiscrepancyAssetNo.Header.Caption = StringResources.vwDiscrepancyDiscrepancyAssetNoDescription
        DiscrepancyAssetNo.Width = 296
        DiscrepancyAssetNo.Format = ""
        DiscrepancyAssetNo.CellAppearance = Appearance3333
        '
        'DiscrepancyStatusDescription
        '
        Dim Appearance3334 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        DiscrepancyStatusDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        DiscrepancyStatusDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        DiscrepancyStatusDescription.Header.Caption = StringResources.vwDiscrepancyDiscrepancyStatusDescriptionDescription
        DiscrepancyStatusDescription.Width = 296
        DiscrepancyStatusDescription.Format = ""
        DiscrepancyStatusDescription.CellAppearance = Appearance3334
        '
        'UltraGridBand1
        '
        UltraGridBand1.Columns.Add(DiscrepancyID)
        DiscrepancyID.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(LocationID)
        LocationID.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(SiteID)
        SiteID.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(DiscrepancyStatusID)
        DiscrepancyStatusID.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(DiscrepancyAssetNo)
        DiscrepancyAssetNo.Header.VisiblePosition = 4
        UltraGridBand1.Columns.Add(DiscrepancyStatusDescription)
        DiscrepancyStatusDescription.Header.VisiblePosition = 5
        '
        'userControlDataGridvwDiscrepancy
        '
        Me.userControlDataGridvwDiscrepancy.Visible = True
        Me.userControlDataGridvwDiscrepancy.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwDiscrepancy.Name = "userControlDataGridvwDiscrepancy"
        Me.userControlDataGridvwDiscrepancy.Tag = "eaDiscrepancy"
        Me.userControlDataGridvwDiscrepancy.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwDiscrepancy.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwDiscrepancy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwDiscrepancy.FillAtStartup = False
        Me.userControlDataGridvwDiscrepancy.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler userControlDataGridvwDiscrepancy.InitializeRow, AddressOf vwDiscrepancyUserDataGrid_InitializeRow
        Me.userControlDataGridvwDiscrepancy.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'vwDiscrepancyUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwDiscrepancy})
        Me.Name = "vwDiscrepancyUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf vwDiscrepancyUserDataGrid_Load
        CType(Me.userControlDataGridvwDiscrepancy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
