Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwCompanyInfoContactsUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwCompanyInfoContactsUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwCompanyInfoContacts As NetAdvantage.Controls.vwCompanyInfoContactsDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwCompanyInfoContacts = New NetAdvantage.Controls.vwCompanyInfoContactsDataGrid()
			CType(Me.userControlDataGridvwCompanyInfoContacts, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwCompanyInfoContactsChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactCode")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPosition")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalutationName")
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFirstName")
			Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactLastName")
			Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone1")
			Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactPhone2")
			Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactMobile")
			Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFax")
			Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactEmail")
			Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactNote")
			Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactIsActive")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwCompanyInfoContactsContactIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwCompanyInfoContactsContactCodeDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwCompanyInfoContactsContactPositionDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwCompanyInfoContactsSalutationNameDescription
			UltraGridColumn4.Width = 296
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn5.Header.Caption = StringResources.vwCompanyInfoContactsContactFirstNameDescription
			UltraGridColumn5.Width = 296
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance5
			Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn6.Header.Caption = StringResources.vwCompanyInfoContactsContactLastNameDescription
			UltraGridColumn6.Width = 296
			UltraGridColumn6.Format = ""
			UltraGridColumn6.CellAppearance = Appearance6
			Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn7.Header.Caption = StringResources.vwCompanyInfoContactsContactPhone1Description
			UltraGridColumn7.Width = 296
			UltraGridColumn7.Format = ""
			UltraGridColumn7.CellAppearance = Appearance7
			Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn8.Header.Caption = StringResources.vwCompanyInfoContactsContactPhone2Description
			UltraGridColumn8.Width = 296
			UltraGridColumn8.Format = ""
			UltraGridColumn8.CellAppearance = Appearance8
			Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn9.Header.Caption = StringResources.vwCompanyInfoContactsContactMobileDescription
			UltraGridColumn9.Width = 296
			UltraGridColumn9.Format = ""
			UltraGridColumn9.CellAppearance = Appearance9
			Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn10.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn10.Header.Caption = StringResources.vwCompanyInfoContactsContactFaxDescription
			UltraGridColumn10.Width = 296
			UltraGridColumn10.Format = ""
			UltraGridColumn10.CellAppearance = Appearance10
			Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn11.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn11.Header.Caption = StringResources.vwCompanyInfoContactsContactEmailDescription
			UltraGridColumn11.Width = 296
			UltraGridColumn11.Format = ""
			UltraGridColumn11.CellAppearance = Appearance11
			Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn12.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn12.Header.Caption = StringResources.vwCompanyInfoContactsContactNoteDescription
			UltraGridColumn12.Width = 296
			UltraGridColumn12.Format = ""
			UltraGridColumn12.CellAppearance = Appearance12
			Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn13.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn13.Header.Caption = StringResources.vwCompanyInfoContactsContactIsActiveDescription
			UltraGridColumn13.Width = 135
			UltraGridColumn13.Format = ""
			UltraGridColumn13.CellAppearance = Appearance13
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 4
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn6)
			UltraGridColumn6.Header.VisiblePosition = 5
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn7)
			UltraGridColumn7.Header.VisiblePosition = 6
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn8)
			UltraGridColumn8.Header.VisiblePosition = 7
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn9)
			UltraGridColumn9.Header.VisiblePosition = 8
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn10)
			UltraGridColumn10.Header.VisiblePosition = 9
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn11)
			UltraGridColumn11.Header.VisiblePosition = 10
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn12)
			UltraGridColumn12.Header.VisiblePosition = 11
			vwCompanyInfoContactsChildBand1.Columns.Add(UltraGridColumn13)
			UltraGridColumn13.Header.VisiblePosition = 12
			Me.userControlDataGridvwCompanyInfoContacts.Visible = True
			Me.userControlDataGridvwCompanyInfoContacts.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwCompanyInfoContacts.Name = "userControlDataGridvwCompanyInfoContacts"
			Me.userControlDataGridvwCompanyInfoContacts.Tag = "xContacts"
			Me.userControlDataGridvwCompanyInfoContacts.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwCompanyInfoContacts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwCompanyInfoContacts.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwCompanyInfoContacts.FillAtStartup = False
			Me.userControlDataGridvwCompanyInfoContacts.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwCompanyInfoContacts.InitializeRow, AddressOf Me.vwCompanyInfoContactsUserDataGrid_InitializeRow
			Me.userControlDataGridvwCompanyInfoContacts.DisplayLayout.BandsSerializer.Add(vwCompanyInfoContactsChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwCompanyInfoContacts})
			Me.Name = "vwCompanyInfoContactsUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwCompanyInfoContactsUserDataGrid_Load
			CType(Me.userControlDataGridvwCompanyInfoContacts, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
