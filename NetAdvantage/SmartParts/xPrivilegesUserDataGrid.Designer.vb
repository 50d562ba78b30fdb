Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xPrivilegesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxPrivileges As xPrivilegesDataGrid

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

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private Sub InitializeComponent()
            Me.userControlDataGridxPrivileges = New xPrivilegesDataGrid
            CType(userControlDataGridxPrivileges, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xPrivileges", -1)
            Dim PrivilegeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeID")
            Dim PrivilegeDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeDescription")
            Dim PrivilegeLevel_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevel")
            Me.SuspendLayout()
            '
            'PrivilegeID_Column
            '
            Dim AppearanceForPrivilegeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PrivilegeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PrivilegeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PrivilegeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xPrivilegesPrivilegeIDDescription
            PrivilegeID_Column.Width = 100
            AppearanceForPrivilegeID.TextHAlign = Infragistics.Win.HAlign.Right
            PrivilegeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            PrivilegeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            PrivilegeID_Column.Format = ""
            PrivilegeID_Column.CellAppearance = AppearanceForPrivilegeID
            PrivilegeID_Column.Hidden = True
            '
            'PrivilegeDescription_Column
            '
            Dim AppearanceForPrivilegeDescription As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PrivilegeDescription_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PrivilegeDescription_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PrivilegeDescription_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xPrivilegesPrivilegeDescriptionDescription
            PrivilegeDescription_Column.Width = 300
            PrivilegeDescription_Column.Format = ""
            PrivilegeDescription_Column.CellAppearance = AppearanceForPrivilegeDescription
            '
            'PrivilegeLevel_Column
            '
            Dim AppearanceForPrivilegeLevel As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PrivilegeLevel_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PrivilegeLevel_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PrivilegeLevel_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xPrivilegesPrivilegeLevelDescription
            PrivilegeLevel_Column.Width = 100
            AppearanceForPrivilegeLevel.TextHAlign = Infragistics.Win.HAlign.Right
            PrivilegeLevel_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            PrivilegeLevel_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            PrivilegeLevel_Column.Format = ""
            PrivilegeLevel_Column.CellAppearance = AppearanceForPrivilegeLevel
            UltraGridBand1.Columns.Add(PrivilegeDescription_Column)
            PrivilegeDescription_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(PrivilegeLevel_Column)
            PrivilegeLevel_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(PrivilegeID_Column)
            PrivilegeID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxPrivileges
            '
            Me.userControlDataGridxPrivileges.Visible = True
            Me.userControlDataGridxPrivileges.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxPrivileges.Name = "userControlDataGridxPrivileges"
            Me.userControlDataGridxPrivileges.Tag = "xPrivileges"
            Me.userControlDataGridxPrivileges.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxPrivileges.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxPrivileges.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxPrivileges.FillAtStartup = False
            Me.userControlDataGridxPrivileges.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxPrivileges.InitializeRow, AddressOf xPrivilegesUserDataGrid_InitializeRow
            Me.userControlDataGridxPrivileges.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xPrivilegesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxPrivileges})
            Me.Name = "xPrivilegesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xPrivilegesUserDataGrid_Load
            CType(Me.userControlDataGridxPrivileges, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
