Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwAddressUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwAddressUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwAddress As NetAdvantage.Controls.vwAddressDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwAddress = New NetAdvantage.Controls.vwAddressDataGrid()
			CType(Me.userControlDataGridvwAddress, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwAddressChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAddresses", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeID")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeName")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressLine1")
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressLine2")
			Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuburbName")
			Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StateName")
			Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PostcodeNumber")
			Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CountryName")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwAddressAddressIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwAddressAddressTypeIDDescription
			UltraGridColumn2.Width = 99
			Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn2.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwAddressAddressTypeNameDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwAddressAddressLine1Description
			UltraGridColumn4.Width = 296
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn5.Header.Caption = StringResources.vwAddressAddressLine2Description
			UltraGridColumn5.Width = 296
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance5
			Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn6.Header.Caption = StringResources.vwAddressSuburbNameDescription
			UltraGridColumn6.Width = 296
			UltraGridColumn6.Format = ""
			UltraGridColumn6.CellAppearance = Appearance6
			Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn7.Header.Caption = StringResources.vwAddressStateNameDescription
			UltraGridColumn7.Width = 296
			UltraGridColumn7.Format = ""
			UltraGridColumn7.CellAppearance = Appearance7
			Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn8.Header.Caption = StringResources.vwAddressPostcodeNumberDescription
			UltraGridColumn8.Width = 296
			UltraGridColumn8.Format = ""
			UltraGridColumn8.CellAppearance = Appearance8
			Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn9.Header.Caption = StringResources.vwAddressCountryNameDescription
			UltraGridColumn9.Width = 296
			UltraGridColumn9.Format = ""
			UltraGridColumn9.CellAppearance = Appearance9
			vwAddressChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwAddressChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwAddressChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			vwAddressChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			vwAddressChildBand1.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 4
			vwAddressChildBand1.Columns.Add(UltraGridColumn6)
			UltraGridColumn6.Header.VisiblePosition = 5
			vwAddressChildBand1.Columns.Add(UltraGridColumn7)
			UltraGridColumn7.Header.VisiblePosition = 6
			vwAddressChildBand1.Columns.Add(UltraGridColumn8)
			UltraGridColumn8.Header.VisiblePosition = 7
			vwAddressChildBand1.Columns.Add(UltraGridColumn9)
			UltraGridColumn9.Header.VisiblePosition = 8
			Me.userControlDataGridvwAddress.Visible = True
			Me.userControlDataGridvwAddress.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwAddress.Name = "userControlDataGridvwAddress"
			Me.userControlDataGridvwAddress.Tag = "xAddresses"
			Me.userControlDataGridvwAddress.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwAddress.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwAddress.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwAddress.FillAtStartup = False
			Me.userControlDataGridvwAddress.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwAddress.InitializeRow, AddressOf Me.vwAddressUserDataGrid_InitializeRow
			Me.userControlDataGridvwAddress.DisplayLayout.BandsSerializer.Add(vwAddressChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAddress})
			Me.Name = "vwAddressUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwAddressUserDataGrid_Load
			CType(Me.userControlDataGridvwAddress, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
