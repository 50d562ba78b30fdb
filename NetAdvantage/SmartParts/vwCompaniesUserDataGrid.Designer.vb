Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwCompaniesUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwCompaniesUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwCompanies As NetAdvantage.Controls.vwCompaniesDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwCompanies = New NetAdvantage.Controls.vwCompaniesDataGrid()
			CType(Me.userControlDataGridvwCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwCompaniesChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xCompanies", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyCode")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyName")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyTypeName")
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyABN")
			Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyWebsite")
			Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyDate")
			Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyNote")
			Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyIsActive")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwCompaniesCompanyIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwCompaniesCompanyCodeDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwCompaniesCompanyNameDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwCompaniesCompanyTypeNameDescription
			UltraGridColumn4.Width = 296
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn5.Header.Caption = StringResources.vwCompaniesCompanyABNDescription
			UltraGridColumn5.Width = 296
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance5
			Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn6.Header.Caption = StringResources.vwCompaniesCompanyWebsiteDescription
			UltraGridColumn6.Width = 296
			UltraGridColumn6.Format = ""
			UltraGridColumn6.CellAppearance = Appearance6
			Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn7.Header.Caption = StringResources.vwCompaniesCompanyDateDescription
			UltraGridColumn7.Width = 149
			UltraGridColumn7.MaxValue = System.DateTime.MaxValue
			UltraGridColumn7.MinValue = System.DateTime.MinValue
			UltraGridColumn7.Format = "d"
			UltraGridColumn7.CellAppearance = Appearance7
			Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn8.Header.Caption = StringResources.vwCompaniesCompanyNoteDescription
			UltraGridColumn8.Width = 296
			UltraGridColumn8.Format = ""
			UltraGridColumn8.CellAppearance = Appearance8
			Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn9.Header.Caption = StringResources.vwCompaniesCompanyIsActiveDescription
			UltraGridColumn9.Width = 135
			UltraGridColumn9.Format = ""
			UltraGridColumn9.CellAppearance = Appearance9
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 4
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn6)
			UltraGridColumn6.Header.VisiblePosition = 5
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn7)
			UltraGridColumn7.Header.VisiblePosition = 6
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn8)
			UltraGridColumn8.Header.VisiblePosition = 7
			vwCompaniesChildBand1.Columns.Add(UltraGridColumn9)
			UltraGridColumn9.Header.VisiblePosition = 8
			Me.userControlDataGridvwCompanies.Visible = True
			Me.userControlDataGridvwCompanies.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwCompanies.Name = "userControlDataGridvwCompanies"
			Me.userControlDataGridvwCompanies.Tag = "xCompanies"
			Me.userControlDataGridvwCompanies.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwCompanies.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwCompanies.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwCompanies.FillAtStartup = False
			Me.userControlDataGridvwCompanies.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwCompanies.InitializeRow, AddressOf Me.vwCompaniesUserDataGrid_InitializeRow
			Me.userControlDataGridvwCompanies.DisplayLayout.BandsSerializer.Add(vwCompaniesChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwCompanies})
			Me.Name = "vwCompaniesUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwCompaniesUserDataGrid_Load
			CType(Me.userControlDataGridvwCompanies, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
