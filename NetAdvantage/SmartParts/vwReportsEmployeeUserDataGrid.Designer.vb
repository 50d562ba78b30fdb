Namespace SmartParts
Partial Public Class vwReportsEmployeeUserDataGrid
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer = Nothing
    Private userControlDataGridvwReportsEmployee As NetAdvantage.Controls.vwReportsEmployeeDataGrid

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) Then
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwReportsEmployee = New NetAdvantage.Controls.vwReportsEmployeeDataGrid
        CType(Me.userControlDataGridvwReportsEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
        Dim ColumnvwReportsEmployee_ContactCode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactCode")
        Dim Appearance22 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactPosition As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPosition")
        Dim Appearance23 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactFirstName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFirstName")
        Dim Appearance24 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactLastName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactLastName")
        Dim Appearance25 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactInitials As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactInitials")
        Dim Appearance26 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactPhone1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone1")
        Dim Appearance27 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactPhone2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone2")
        Dim Appearance28 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactMobile As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactMobile")
        Dim Appearance29 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactFax As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFax")
        Dim Appearance30 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactEmail As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactEmail")
        Dim Appearance31 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactNote As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactNote")
        Dim Appearance32 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_ContactIsActive As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactIsActive")
        Dim Appearance33 As Infragistics.Win.Appearance
        Dim ColumnvwReportsEmployee_CompanyID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
        Dim Appearance21 As Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'ColumnvwReportsEmployee_ContactCode
        '
        Appearance22 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactCode.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactCode.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactCode.Header.Caption = StringResources.vwReportsEmployeeContactCodeDescription
        ColumnvwReportsEmployee_ContactCode.Width = 296
        ColumnvwReportsEmployee_ContactCode.Format = ""
        ColumnvwReportsEmployee_ContactCode.CellAppearance = Appearance22
        '
        'ColumnvwReportsEmployee_ContactPosition
        '
        Appearance23 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactPosition.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactPosition.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactPosition.Header.Caption = StringResources.vwReportsEmployeeContactPositionDescription
        ColumnvwReportsEmployee_ContactPosition.Width = 296
        ColumnvwReportsEmployee_ContactPosition.Format = ""
        ColumnvwReportsEmployee_ContactPosition.CellAppearance = Appearance23
        '
        'ColumnvwReportsEmployee_ContactFirstName
        '
        Appearance24 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactFirstName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactFirstName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactFirstName.Header.Caption = StringResources.vwReportsEmployeeContactFirstNameDescription
        ColumnvwReportsEmployee_ContactFirstName.Width = 296
        ColumnvwReportsEmployee_ContactFirstName.Format = ""
        ColumnvwReportsEmployee_ContactFirstName.CellAppearance = Appearance24
        '
        'ColumnvwReportsEmployee_ContactLastName
        '
        Appearance25 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactLastName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactLastName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactLastName.Header.Caption = StringResources.vwReportsEmployeeContactLastNameDescription
        ColumnvwReportsEmployee_ContactLastName.Width = 296
        ColumnvwReportsEmployee_ContactLastName.Format = ""
        ColumnvwReportsEmployee_ContactLastName.CellAppearance = Appearance25
        '
        'ColumnvwReportsEmployee_ContactInitials
        '
        Appearance26 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactInitials.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactInitials.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactInitials.Header.Caption = StringResources.vwReportsEmployeeContactInitialsDescription
        ColumnvwReportsEmployee_ContactInitials.Width = 296
        ColumnvwReportsEmployee_ContactInitials.Format = ""
        ColumnvwReportsEmployee_ContactInitials.CellAppearance = Appearance26
        '
        'ColumnvwReportsEmployee_ContactPhone1
        '
        Appearance27 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactPhone1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactPhone1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactPhone1.Header.Caption = StringResources.vwReportsEmployeeContactPhone1Description
        ColumnvwReportsEmployee_ContactPhone1.Width = 296
        ColumnvwReportsEmployee_ContactPhone1.Format = ""
        ColumnvwReportsEmployee_ContactPhone1.CellAppearance = Appearance27
        '
        'ColumnvwReportsEmployee_ContactPhone2
        '
        Appearance28 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactPhone2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactPhone2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactPhone2.Header.Caption = StringResources.vwReportsEmployeeContactPhone2Description
        ColumnvwReportsEmployee_ContactPhone2.Width = 296
        ColumnvwReportsEmployee_ContactPhone2.Format = ""
        ColumnvwReportsEmployee_ContactPhone2.CellAppearance = Appearance28
        '
        'ColumnvwReportsEmployee_ContactMobile
        '
        Appearance29 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactMobile.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactMobile.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactMobile.Header.Caption = StringResources.vwReportsEmployeeContactMobileDescription
        ColumnvwReportsEmployee_ContactMobile.Width = 296
        ColumnvwReportsEmployee_ContactMobile.Format = ""
        ColumnvwReportsEmployee_ContactMobile.CellAppearance = Appearance29
        '
        'ColumnvwReportsEmployee_ContactFax
        '
        Appearance30 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactFax.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactFax.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactFax.Header.Caption = StringResources.vwReportsEmployeeContactFaxDescription
        ColumnvwReportsEmployee_ContactFax.Width = 296
        ColumnvwReportsEmployee_ContactFax.Format = ""
        ColumnvwReportsEmployee_ContactFax.CellAppearance = Appearance30
        '
        'ColumnvwReportsEmployee_ContactEmail
        '
        Appearance31 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactEmail.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactEmail.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactEmail.Header.Caption = StringResources.vwReportsEmployeeContactEmailDescription
        ColumnvwReportsEmployee_ContactEmail.Width = 296
        ColumnvwReportsEmployee_ContactEmail.Format = ""
        ColumnvwReportsEmployee_ContactEmail.CellAppearance = Appearance31
        '
        'ColumnvwReportsEmployee_ContactNote
        '
        Appearance32 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactNote.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactNote.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactNote.Header.Caption = StringResources.vwReportsEmployeeContactNoteDescription
        ColumnvwReportsEmployee_ContactNote.Width = 296
        ColumnvwReportsEmployee_ContactNote.Format = ""
        ColumnvwReportsEmployee_ContactNote.CellAppearance = Appearance32
        '
        'ColumnvwReportsEmployee_ContactIsActive
        '
        Appearance33 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_ContactIsActive.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_ContactIsActive.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_ContactIsActive.Header.Caption = StringResources.vwReportsEmployeeContactIsActiveDescription
        ColumnvwReportsEmployee_ContactIsActive.Width = 135
        ColumnvwReportsEmployee_ContactIsActive.Format = ""
        ColumnvwReportsEmployee_ContactIsActive.CellAppearance = Appearance33
        '
        'ColumnvwReportsEmployee_CompanyID
        '
        Appearance21 = New Infragistics.Win.Appearance
        ColumnvwReportsEmployee_CompanyID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ColumnvwReportsEmployee_CompanyID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        ColumnvwReportsEmployee_CompanyID.Header.Caption = StringResources.vwReportsEmployeeCompanyIDDescription
        ColumnvwReportsEmployee_CompanyID.Width = 99
        Appearance21.TextHAlign = Infragistics.Win.HAlign.Right
        ColumnvwReportsEmployee_CompanyID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        ColumnvwReportsEmployee_CompanyID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ColumnvwReportsEmployee_CompanyID.Format = ""
        ColumnvwReportsEmployee_CompanyID.CellAppearance = Appearance21
        '
        'UltraGridBand1
        '
        UltraGridBand1.Columns.AddRange(New Object() {ColumnvwReportsEmployee_ContactCode, ColumnvwReportsEmployee_ContactPosition, ColumnvwReportsEmployee_ContactFirstName, ColumnvwReportsEmployee_ContactLastName, ColumnvwReportsEmployee_ContactInitials, ColumnvwReportsEmployee_ContactPhone1, ColumnvwReportsEmployee_ContactPhone2, ColumnvwReportsEmployee_ContactMobile, ColumnvwReportsEmployee_ContactFax, ColumnvwReportsEmployee_ContactEmail, ColumnvwReportsEmployee_ContactNote, ColumnvwReportsEmployee_ContactIsActive, ColumnvwReportsEmployee_CompanyID})
        ColumnvwReportsEmployee_ContactCode.Header.VisiblePosition = 0
        ColumnvwReportsEmployee_ContactPosition.Header.VisiblePosition = 1
        ColumnvwReportsEmployee_ContactFirstName.Header.VisiblePosition = 2
        ColumnvwReportsEmployee_ContactLastName.Header.VisiblePosition = 3
        ColumnvwReportsEmployee_ContactInitials.Header.VisiblePosition = 4
        ColumnvwReportsEmployee_ContactPhone1.Header.VisiblePosition = 5
        ColumnvwReportsEmployee_ContactPhone2.Header.VisiblePosition = 6
        ColumnvwReportsEmployee_ContactMobile.Header.VisiblePosition = 7
        ColumnvwReportsEmployee_ContactFax.Header.VisiblePosition = 8
        ColumnvwReportsEmployee_ContactEmail.Header.VisiblePosition = 9
        ColumnvwReportsEmployee_ContactNote.Header.VisiblePosition = 10
        ColumnvwReportsEmployee_ContactIsActive.Header.VisiblePosition = 11
        ColumnvwReportsEmployee_CompanyID.Header.VisiblePosition = 12
        '
        'userControlDataGridvwReportsEmployee
        '
        Me.userControlDataGridvwReportsEmployee.Visible = True
        Me.userControlDataGridvwReportsEmployee.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportsEmployee.Name = "userControlDataGridvwReportsEmployee"
        Me.userControlDataGridvwReportsEmployee.Tag = "xContacts"
        Me.userControlDataGridvwReportsEmployee.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwReportsEmployee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwReportsEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportsEmployee.FillAtStartup = False
        Me.userControlDataGridvwReportsEmployee.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'vwReportsEmployeeUserDataGrid
        '
        AddHandler Me.userControlDataGridvwReportsEmployee.InitializeRow, AddressOf vwReportsEmployeeUserDataGrid_InitializeRow
        Me.userControlDataGridvwReportsEmployee.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportsEmployee})
        Me.Name = "vwReportsEmployeeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf vwReportsEmployeeUserDataGrid_Load
        CType(Me.userControlDataGridvwReportsEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
