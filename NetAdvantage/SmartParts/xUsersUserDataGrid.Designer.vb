Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xUsersUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxUsers As xUsersDataGrid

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
            Me.userControlDataGridxUsers = New xUsersDataGrid
            CType(userControlDataGridxUsers, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xUsers", -1)
            Dim UserID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
            Dim UserName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserName")
            Dim UserPassword_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserPassword")
            Dim UserIsActive_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserIsActive")
            Dim PrivilegeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeID")
            Me.SuspendLayout()
            '
            'UserID_Column
            '
            Dim AppearanceForUserID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            UserID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UserID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(UserID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xUsersUserIDDescription
            UserID_Column.Width = 100
            AppearanceForUserID.TextHAlign = Infragistics.Win.HAlign.Right
            UserID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UserID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UserID_Column.Format = ""
            UserID_Column.CellAppearance = AppearanceForUserID
            UserID_Column.Hidden = True
            '
            'UserName_Column
            '
            Dim AppearanceForUserName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            UserName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UserName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(UserName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xUsersUserNameDescription
            UserName_Column.Width = 300
            UserName_Column.Format = ""
            UserName_Column.CellAppearance = AppearanceForUserName
            '
            'UserPassword_Column
            '
            Dim AppearanceForUserPassword As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            UserPassword_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UserPassword_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(UserPassword_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xUsersUserPasswordDescription
            UserPassword_Column.Width = 300
            UserPassword_Column.Format = ""
            UserPassword_Column.CellAppearance = AppearanceForUserPassword
            '
            'UserIsActive_Column
            '
            Dim AppearanceForUserIsActive As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            UserIsActive_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UserIsActive_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(UserIsActive_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xUsersUserIsActiveDescription
            UserIsActive_Column.Width = 80
            UserIsActive_Column.Format = ""
            UserIsActive_Column.CellAppearance = AppearanceForUserIsActive
            '
            'PrivilegeID_Column
            '
            Dim AppearanceForPrivilegeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PrivilegeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PrivilegeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PrivilegeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xUsersPrivilegeIDDescription
            PrivilegeID_Column.Width = 100
            AppearanceForPrivilegeID.TextHAlign = Infragistics.Win.HAlign.Right
            PrivilegeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            PrivilegeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            PrivilegeID_Column.Format = ""
            PrivilegeID_Column.CellAppearance = AppearanceForPrivilegeID
            UltraGridBand1.Columns.Add(UserName_Column)
            UserName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(UserPassword_Column)
            UserPassword_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(UserIsActive_Column)
            UserIsActive_Column.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(PrivilegeID_Column)
            PrivilegeID_Column.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(UserID_Column)
            UserID_Column.Header.VisiblePosition = 4
            '
            'userControlDataGridxUsers
            '
            Me.userControlDataGridxUsers.Visible = True
            Me.userControlDataGridxUsers.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxUsers.Name = "userControlDataGridxUsers"
            Me.userControlDataGridxUsers.Tag = "xUsers"
            Me.userControlDataGridxUsers.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxUsers.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxUsers.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxUsers.FillAtStartup = False
            Me.userControlDataGridxUsers.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxUsers.InitializeRow, AddressOf xUsersUserDataGrid_InitializeRow
            Me.userControlDataGridxUsers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xUsersUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxUsers})
            Me.Name = "xUsersUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xUsersUserDataGrid_Load
            CType(Me.userControlDataGridxUsers, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
