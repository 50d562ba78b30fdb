Imports NetAdvantage.Controls

Namespace SmartParts

    Partial Public Class sNonEmployeeUserDataGrid
        Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer Generated Code "

        'sNonEmployeeUserDataGrid overrides dispose to clean up the component list.
        Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        ' Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Private userControlDataGridsNonEmployee As sNonEmployeeDataGrid

        ' NOTE: The following procedure is required by the Windows Form Designer
        ' It can be modified using the Windows Form Designer.  
        ' Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.userControlDataGridsNonEmployee = New NetAdvantage.Controls.sNonEmployeeDataGrid()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
            Dim ContactFirstName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFirstName")
            Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim ContactLastName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactLastName")
            Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim ContactID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
            Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim CompanyID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
            Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            CType(Me.userControlDataGridsNonEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'userControlDataGridsNonEmployee
            '
            'UltraGridBand1
            '
            Appearance31.TextHAlign = Infragistics.Win.HAlign.Left
            ContactFirstName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            ContactFirstName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            ContactFirstName_Column.Header.Caption = StringResources.sNonEmployeeContactFirstNameDescription
            ContactFirstName_Column.Width = 296
            ContactFirstName_Column.Format = ""
            ContactFirstName_Column.CellAppearance = Appearance31
            Appearance32.TextHAlign = Infragistics.Win.HAlign.Left
            ContactLastName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            ContactLastName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            ContactLastName_Column.Header.Caption = StringResources.sNonEmployeeContactLastNameDescription
            ContactLastName_Column.Width = 296
            ContactLastName_Column.Format = ""
            ContactLastName_Column.CellAppearance = Appearance32
            Appearance39.TextHAlign = Infragistics.Win.HAlign.Center
            ContactID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            ContactID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            ContactID_Column.Header.Caption = StringResources.sNonEmployeeContactIDDescription
            ContactID_Column.Width = 99
            ContactID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ContactID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ContactID_Column.Format = ""
            ContactID_Column.CellAppearance = Appearance39
            Appearance36.TextHAlign = Infragistics.Win.HAlign.Center
            CompanyID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            CompanyID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            CompanyID_Column.Header.Caption = StringResources.sNonEmployeeCompanyIDDescription
            CompanyID_Column.Width = 99
            CompanyID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            CompanyID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            CompanyID_Column.Format = ""
            CompanyID_Column.CellAppearance = Appearance36
            UltraGridBand1.Columns.Add(ContactFirstName_Column)
            ContactFirstName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(ContactLastName_Column)
            ContactLastName_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(ContactID_Column)
            ContactID_Column.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(CompanyID_Column)
            CompanyID_Column.Header.VisiblePosition = 3
            Me.userControlDataGridsNonEmployee.Visible = True
            Me.userControlDataGridsNonEmployee.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridsNonEmployee.Name = "userControlDataGridsNonEmployee"
            Me.userControlDataGridsNonEmployee.Tag = "xContacts"
            Me.userControlDataGridsNonEmployee.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridsNonEmployee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Me.userControlDataGridsNonEmployee.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridsNonEmployee.FillAtStartup = False
            Me.userControlDataGridsNonEmployee.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridsNonEmployee.InitializeRow, AddressOf Me.sNonEmployeeUserDataGrid_InitializeRow
            Me.userControlDataGridsNonEmployee.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'sNonEmployeeUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsNonEmployee})
            Me.Name = "sNonEmployeeUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.sNonEmployeeUserDataGrid_Load
            CType(Me.userControlDataGridsNonEmployee, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
