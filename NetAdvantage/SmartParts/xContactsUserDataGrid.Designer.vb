Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xContactsUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxContacts As xContactsDataGrid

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
            Me.userControlDataGridxContacts = New xContactsDataGrid
            CType(userControlDataGridxContacts, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
            Dim ContactID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
            Dim ContactCode_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactCode")
            Dim ContactPosition_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPosition")
            Dim ContactFirstName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFirstName")
            Dim ContactLastName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactLastName")
            Dim ContactInitials_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactInitials")
            Dim ContactPhone1_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone1")
            Dim ContactPhone2_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone2")
            Dim ContactMobile_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactMobile")
            Dim ContactFax_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFax")
            Dim ContactEmail_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactEmail")
            Dim ContactNote_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactNote")
            Dim ContactIsActive_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactIsActive")
            Dim ContactIsEmployee_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactIsEmployee")
            Dim SalutationID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalutationID")
            Dim CompanyID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
            Dim DepartmentID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
            Me.SuspendLayout()
            '
            'ContactID_Column
            '
            Dim AppearanceForContactID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactIDDescription
            ContactID_Column.Width = 100
            AppearanceForContactID.TextHAlign = Infragistics.Win.HAlign.Right
            ContactID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ContactID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ContactID_Column.Format = ""
            ContactID_Column.CellAppearance = AppearanceForContactID
            ContactID_Column.Hidden = True
            '
            'ContactCode_Column
            '
            Dim AppearanceForContactCode As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactCode_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactCode_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactCode_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactCodeDescription
            ContactCode_Column.Width = 300
            ContactCode_Column.Format = ""
            ContactCode_Column.CellAppearance = AppearanceForContactCode
            '
            'ContactPosition_Column
            '
            Dim AppearanceForContactPosition As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactPosition_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactPosition_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactPosition_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactPositionDescription
            ContactPosition_Column.Width = 300
            ContactPosition_Column.Format = ""
            ContactPosition_Column.CellAppearance = AppearanceForContactPosition
            '
            'ContactFirstName_Column
            '
            Dim AppearanceForContactFirstName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactFirstName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactFirstName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactFirstName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactFirstNameDescription
            ContactFirstName_Column.Width = 300
            ContactFirstName_Column.Format = ""
            ContactFirstName_Column.CellAppearance = AppearanceForContactFirstName
            '
            'ContactLastName_Column
            '
            Dim AppearanceForContactLastName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactLastName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactLastName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactLastName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactLastNameDescription
            ContactLastName_Column.Width = 300
            ContactLastName_Column.Format = ""
            ContactLastName_Column.CellAppearance = AppearanceForContactLastName
            '
            'ContactInitials_Column
            '
            Dim AppearanceForContactInitials As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactInitials_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactInitials_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactInitials_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactInitialsDescription
            ContactInitials_Column.Width = 300
            ContactInitials_Column.Format = ""
            ContactInitials_Column.CellAppearance = AppearanceForContactInitials
            '
            'ContactPhone1_Column
            '
            Dim AppearanceForContactPhone1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactPhone1_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactPhone1_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactPhone1_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactPhone1Description
            ContactPhone1_Column.Width = 300
            ContactPhone1_Column.Format = ""
            ContactPhone1_Column.CellAppearance = AppearanceForContactPhone1
            '
            'ContactPhone2_Column
            '
            Dim AppearanceForContactPhone2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactPhone2_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactPhone2_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactPhone2_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactPhone2Description
            ContactPhone2_Column.Width = 300
            ContactPhone2_Column.Format = ""
            ContactPhone2_Column.CellAppearance = AppearanceForContactPhone2
            '
            'ContactMobile_Column
            '
            Dim AppearanceForContactMobile As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactMobile_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactMobile_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactMobile_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactMobileDescription
            ContactMobile_Column.Width = 300
            ContactMobile_Column.Format = ""
            ContactMobile_Column.CellAppearance = AppearanceForContactMobile
            '
            'ContactFax_Column
            '
            Dim AppearanceForContactFax As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactFax_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactFax_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactFax_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactFaxDescription
            ContactFax_Column.Width = 300
            ContactFax_Column.Format = ""
            ContactFax_Column.CellAppearance = AppearanceForContactFax
            '
            'ContactEmail_Column
            '
            Dim AppearanceForContactEmail As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactEmail_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactEmail_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactEmail_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactEmailDescription
            ContactEmail_Column.Width = 300
            ContactEmail_Column.Format = ""
            ContactEmail_Column.CellAppearance = AppearanceForContactEmail
            '
            'ContactNote_Column
            '
            Dim AppearanceForContactNote As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactNote_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactNote_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactNote_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactNoteDescription
            ContactNote_Column.Width = 300
            ContactNote_Column.Format = ""
            ContactNote_Column.CellAppearance = AppearanceForContactNote
            '
            'ContactIsActive_Column
            '
            Dim AppearanceForContactIsActive As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactIsActive_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactIsActive_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactIsActive_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsContactIsActiveDescription
            ContactIsActive_Column.Width = 80
            ContactIsActive_Column.Format = ""
            ContactIsActive_Column.CellAppearance = AppearanceForContactIsActive
            '
            'ContactIsEmployee_Column
            '
            Dim AppearanceForContactIsEmployee As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ContactIsEmployee_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ContactIsEmployee_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ContactIsEmployee_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = "Contact Is Employee"
            ContactIsEmployee_Column.Width = 80
            ContactIsEmployee_Column.Format = ""
            ContactIsEmployee_Column.CellAppearance = AppearanceForContactIsEmployee
            '
            'SalutationID_Column
            '
            Dim AppearanceForSalutationID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            SalutationID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            SalutationID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(SalutationID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsSalutationIDDescription
            SalutationID_Column.Width = 100
            AppearanceForSalutationID.TextHAlign = Infragistics.Win.HAlign.Right
            SalutationID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            SalutationID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            SalutationID_Column.Format = ""
            SalutationID_Column.CellAppearance = AppearanceForSalutationID
            '
            'CompanyID_Column
            '
            Dim AppearanceForCompanyID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsCompanyIDDescription
            CompanyID_Column.Width = 100
            AppearanceForCompanyID.TextHAlign = Infragistics.Win.HAlign.Right
            CompanyID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CompanyID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CompanyID_Column.Format = ""
            CompanyID_Column.CellAppearance = AppearanceForCompanyID
            '
            'DepartmentID_Column
            '
            Dim AppearanceForDepartmentID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DepartmentID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DepartmentID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DepartmentID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactsDepartmentIDDescription
            DepartmentID_Column.Width = 100
            AppearanceForDepartmentID.TextHAlign = Infragistics.Win.HAlign.Right
            DepartmentID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            DepartmentID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            DepartmentID_Column.Format = ""
            DepartmentID_Column.CellAppearance = AppearanceForDepartmentID
            UltraGridBand1.Columns.Add(ContactCode_Column)
            ContactCode_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(ContactPosition_Column)
            ContactPosition_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(ContactFirstName_Column)
            ContactFirstName_Column.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(ContactLastName_Column)
            ContactLastName_Column.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(ContactInitials_Column)
            ContactInitials_Column.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(ContactPhone1_Column)
            ContactPhone1_Column.Header.VisiblePosition = 5
            UltraGridBand1.Columns.Add(ContactPhone2_Column)
            ContactPhone2_Column.Header.VisiblePosition = 6
            UltraGridBand1.Columns.Add(ContactMobile_Column)
            ContactMobile_Column.Header.VisiblePosition = 7
            UltraGridBand1.Columns.Add(ContactFax_Column)
            ContactFax_Column.Header.VisiblePosition = 8
            UltraGridBand1.Columns.Add(ContactEmail_Column)
            ContactEmail_Column.Header.VisiblePosition = 9
            UltraGridBand1.Columns.Add(ContactNote_Column)
            ContactNote_Column.Header.VisiblePosition = 10
            UltraGridBand1.Columns.Add(ContactIsActive_Column)
            ContactIsActive_Column.Header.VisiblePosition = 11
            UltraGridBand1.Columns.Add(ContactIsEmployee_Column)
            ContactIsEmployee_Column.Header.VisiblePosition = 12
            UltraGridBand1.Columns.Add(SalutationID_Column)
            SalutationID_Column.Header.VisiblePosition = 13
            UltraGridBand1.Columns.Add(CompanyID_Column)
            CompanyID_Column.Header.VisiblePosition = 14
            UltraGridBand1.Columns.Add(DepartmentID_Column)
            DepartmentID_Column.Header.VisiblePosition = 15
            UltraGridBand1.Columns.Add(ContactID_Column)
            ContactID_Column.Header.VisiblePosition = 16
            '
            'userControlDataGridxContacts
            '
            Me.userControlDataGridxContacts.Visible = True
            Me.userControlDataGridxContacts.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxContacts.Name = "userControlDataGridxContacts"
            Me.userControlDataGridxContacts.Tag = "xContacts"
            Me.userControlDataGridxContacts.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxContacts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxContacts.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxContacts.FillAtStartup = False
            Me.userControlDataGridxContacts.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxContacts.InitializeRow, AddressOf xContactsUserDataGrid_InitializeRow
            Me.userControlDataGridxContacts.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xContactsUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxContacts})
            Me.Name = "xContactsUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xContactsUserDataGrid_Load
            CType(Me.userControlDataGridxContacts, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
