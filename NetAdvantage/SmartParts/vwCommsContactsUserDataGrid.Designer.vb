Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwCommsContactsUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwCommsContactsUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwCommsContacts As NetAdvantage.Controls.vwCommsContactsDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwCommsContacts = New NetAdvantage.Controls.vwCommsContactsDataGrid()
			CType(Me.userControlDataGridvwCommsContacts, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwCommsContactsChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactCode")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPosition")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalutationName")
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFirstName")
			Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactLastName")
			Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactInitials")
			Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone1")
			Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone2")
			Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactMobile")
			Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFax")
			Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactEmail")
			Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactNote")
			Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactIsActive")
			Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
			Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwCommsContactsContactIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwCommsContactsContactCodeDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwCommsContactsContactPositionDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwCommsContactsSalutationNameDescription
			UltraGridColumn4.Width = 296
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn5.Header.Caption = StringResources.vwCommsContactsContactFirstNameDescription
			UltraGridColumn5.Width = 296
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance5
			Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn6.Header.Caption = StringResources.vwCommsContactsContactLastNameDescription
			UltraGridColumn6.Width = 296
			UltraGridColumn6.Format = ""
			UltraGridColumn6.CellAppearance = Appearance6
			Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn7.Header.Caption = StringResources.vwCommsContactsContactInitialsDescription
			UltraGridColumn7.Width = 296
			UltraGridColumn7.Format = ""
			UltraGridColumn7.CellAppearance = Appearance7
			Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn8.Header.Caption = StringResources.vwCommsContactsContactPhone1Description
			UltraGridColumn8.Width = 296
			UltraGridColumn8.Format = ""
			UltraGridColumn8.CellAppearance = Appearance8
			Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn9.Header.Caption = StringResources.vwCommsContactsContactPhone2Description
			UltraGridColumn9.Width = 296
			UltraGridColumn9.Format = ""
			UltraGridColumn9.CellAppearance = Appearance9
			Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn10.Header.Caption = StringResources.vwCommsContactsContactMobileDescription
			UltraGridColumn10.Width = 296
			UltraGridColumn10.Format = ""
			UltraGridColumn10.CellAppearance = Appearance10
			Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn11.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn11.Header.Caption = StringResources.vwCommsContactsContactFaxDescription
			UltraGridColumn11.Width = 296
			UltraGridColumn11.Format = ""
			UltraGridColumn11.CellAppearance = Appearance11
			Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn12.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn12.Header.Caption = StringResources.vwCommsContactsContactEmailDescription
			UltraGridColumn12.Width = 296
			UltraGridColumn12.Format = ""
			UltraGridColumn12.CellAppearance = Appearance12
			Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn13.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn13.Header.Caption = StringResources.vwCommsContactsContactNoteDescription
			UltraGridColumn13.Width = 296
			UltraGridColumn13.Format = ""
			UltraGridColumn13.CellAppearance = Appearance13
			Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn14.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn14.Header.Caption = StringResources.vwCommsContactsContactIsActiveDescription
			UltraGridColumn14.Width = 135
			UltraGridColumn14.Format = ""
			UltraGridColumn14.CellAppearance = Appearance14
			Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn15.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn15.Header.Caption = StringResources.vwCommsContactsCompanyIDDescription
			UltraGridColumn15.Width = 99
			Appearance15.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn15.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn15.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn15.Format = ""
			UltraGridColumn15.CellAppearance = Appearance15
			Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn16.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn16.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn16.Header.Caption = StringResources.vwCommsContactsDepartmentIDDescription
			UltraGridColumn16.Width = 99
			Appearance16.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn16.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn16.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn16.Format = ""
			UltraGridColumn16.CellAppearance = Appearance16
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 4
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn6)
			UltraGridColumn6.Header.VisiblePosition = 5
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn7)
			UltraGridColumn7.Header.VisiblePosition = 6
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn8)
			UltraGridColumn8.Header.VisiblePosition = 7
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn9)
			UltraGridColumn9.Header.VisiblePosition = 8
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn10)
			UltraGridColumn10.Header.VisiblePosition = 9
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn11)
			UltraGridColumn11.Header.VisiblePosition = 10
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn12)
			UltraGridColumn12.Header.VisiblePosition = 11
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn13)
			UltraGridColumn13.Header.VisiblePosition = 12
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn14)
			UltraGridColumn14.Header.VisiblePosition = 13
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn15)
			UltraGridColumn15.Header.VisiblePosition = 14
			vwCommsContactsChildBand1.Columns.Add(UltraGridColumn16)
			UltraGridColumn16.Header.VisiblePosition = 15
			Me.userControlDataGridvwCommsContacts.Visible = True
			Me.userControlDataGridvwCommsContacts.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwCommsContacts.Name = "userControlDataGridvwCommsContacts"
			Me.userControlDataGridvwCommsContacts.Tag = "xContacts"
			Me.userControlDataGridvwCommsContacts.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwCommsContacts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwCommsContacts.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwCommsContacts.FillAtStartup = False
			Me.userControlDataGridvwCommsContacts.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwCommsContacts.InitializeRow, AddressOf Me.vwCommsContactsUserDataGrid_InitializeRow
			Me.userControlDataGridvwCommsContacts.DisplayLayout.BandsSerializer.Add(vwCommsContactsChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwCommsContacts})
			Me.Name = "vwCommsContactsUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwCommsContactsUserDataGrid_Load
			CType(Me.userControlDataGridvwCommsContacts, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
