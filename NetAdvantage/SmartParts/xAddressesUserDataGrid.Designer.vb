Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xAddressesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxAddresses As xAddressesDataGrid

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
            Me.userControlDataGridxAddresses = New xAddressesDataGrid
            CType(userControlDataGridxAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAddresses", -1)
            Dim AddressID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressID")
            Dim AddressTypeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeID")
            Dim CompanyID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
            Dim AddressLine1_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressLine1")
            Dim AddressLine2_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressLine2")
            Dim SuburbID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuburbID")
            Dim StateID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StateID")
            Dim PostcodeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PostcodeID")
            Dim CountryID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CountryID")
            Me.SuspendLayout()
            '
            'AddressID_Column
            '
            Dim AppearanceForAddressID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesAddressIDDescription
            AddressID_Column.Width = 100
            AppearanceForAddressID.TextHAlign = Infragistics.Win.HAlign.Right
            AddressID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            AddressID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddressID_Column.Format = ""
            AddressID_Column.CellAppearance = AppearanceForAddressID
            AddressID_Column.Hidden = True
            '
            'AddressTypeID_Column
            '
            Dim AppearanceForAddressTypeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressTypeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressTypeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressTypeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesAddressTypeIDDescription
            AddressTypeID_Column.Width = 100
            AppearanceForAddressTypeID.TextHAlign = Infragistics.Win.HAlign.Right
            AddressTypeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            AddressTypeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddressTypeID_Column.Format = ""
            AddressTypeID_Column.CellAppearance = AppearanceForAddressTypeID
            '
            'CompanyID_Column
            '
            Dim AppearanceForCompanyID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CompanyID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CompanyID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CompanyID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesCompanyIDDescription
            CompanyID_Column.Width = 100
            AppearanceForCompanyID.TextHAlign = Infragistics.Win.HAlign.Right
            CompanyID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CompanyID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CompanyID_Column.Format = ""
            CompanyID_Column.CellAppearance = AppearanceForCompanyID
            '
            'AddressLine1_Column
            '
            Dim AppearanceForAddressLine1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressLine1_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressLine1_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressLine1_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesAddressLine1Description
            AddressLine1_Column.Width = 300
            AddressLine1_Column.Format = ""
            AddressLine1_Column.CellAppearance = AppearanceForAddressLine1
            '
            'AddressLine2_Column
            '
            Dim AppearanceForAddressLine2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressLine2_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressLine2_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressLine2_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesAddressLine2Description
            AddressLine2_Column.Width = 300
            AddressLine2_Column.Format = ""
            AddressLine2_Column.CellAppearance = AppearanceForAddressLine2
            '
            'SuburbID_Column
            '
            Dim AppearanceForSuburbID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            SuburbID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            SuburbID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(SuburbID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesSuburbIDDescription
            SuburbID_Column.Width = 100
            AppearanceForSuburbID.TextHAlign = Infragistics.Win.HAlign.Right
            SuburbID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            SuburbID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            SuburbID_Column.Format = ""
            SuburbID_Column.CellAppearance = AppearanceForSuburbID
            '
            'StateID_Column
            '
            Dim AppearanceForStateID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            StateID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            StateID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(StateID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesStateIDDescription
            StateID_Column.Width = 100
            AppearanceForStateID.TextHAlign = Infragistics.Win.HAlign.Right
            StateID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            StateID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            StateID_Column.Format = ""
            StateID_Column.CellAppearance = AppearanceForStateID
            '
            'PostcodeID_Column
            '
            Dim AppearanceForPostcodeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PostcodeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PostcodeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PostcodeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesPostcodeIDDescription
            PostcodeID_Column.Width = 100
            AppearanceForPostcodeID.TextHAlign = Infragistics.Win.HAlign.Right
            PostcodeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            PostcodeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            PostcodeID_Column.Format = ""
            PostcodeID_Column.CellAppearance = AppearanceForPostcodeID
            '
            'CountryID_Column
            '
            Dim AppearanceForCountryID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            CountryID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CountryID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(CountryID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressesCountryIDDescription
            CountryID_Column.Width = 100
            AppearanceForCountryID.TextHAlign = Infragistics.Win.HAlign.Right
            CountryID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CountryID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CountryID_Column.Format = ""
            CountryID_Column.CellAppearance = AppearanceForCountryID
            UltraGridBand1.Columns.Add(AddressTypeID_Column)
            AddressTypeID_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(CompanyID_Column)
            CompanyID_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(AddressLine1_Column)
            AddressLine1_Column.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(AddressLine2_Column)
            AddressLine2_Column.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(SuburbID_Column)
            SuburbID_Column.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(StateID_Column)
            StateID_Column.Header.VisiblePosition = 5
            UltraGridBand1.Columns.Add(PostcodeID_Column)
            PostcodeID_Column.Header.VisiblePosition = 6
            UltraGridBand1.Columns.Add(CountryID_Column)
            CountryID_Column.Header.VisiblePosition = 7
            UltraGridBand1.Columns.Add(AddressID_Column)
            AddressID_Column.Header.VisiblePosition = 8
            '
            'userControlDataGridxAddresses
            '
            Me.userControlDataGridxAddresses.Visible = True
            Me.userControlDataGridxAddresses.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxAddresses.Name = "userControlDataGridxAddresses"
            Me.userControlDataGridxAddresses.Tag = "xAddresses"
            Me.userControlDataGridxAddresses.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxAddresses.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxAddresses.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxAddresses.FillAtStartup = False
            Me.userControlDataGridxAddresses.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxAddresses.InitializeRow, AddressOf xAddressesUserDataGrid_InitializeRow
            Me.userControlDataGridxAddresses.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xAddressesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxAddresses})
            Me.Name = "xAddressesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xAddressesUserDataGrid_Load
            CType(Me.userControlDataGridxAddresses, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
