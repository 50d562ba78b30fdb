Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwContactAssignedToUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwContactAssignedToUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwContactAssignedTo As NetAdvantage.Controls.vwContactAssignedToDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwContactAssignedTo = New NetAdvantage.Controls.vwContactAssignedToDataGrid()
			CType(Me.userControlDataGridvwContactAssignedTo, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwContactAssignedToChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactFirstName")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactLastName")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwContactAssignedToContactFirstNameDescription
			UltraGridColumn1.Width = 296
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwContactAssignedToContactLastNameDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwContactAssignedToCompanyIDDescription
			UltraGridColumn3.Width = 99
			Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn3.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.vwContactAssignedToContactIDDescription
			UltraGridColumn4.Width = 99
			Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn4.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			vwContactAssignedToChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwContactAssignedToChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwContactAssignedToChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			vwContactAssignedToChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			Me.userControlDataGridvwContactAssignedTo.Visible = True
			Me.userControlDataGridvwContactAssignedTo.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwContactAssignedTo.Name = "userControlDataGridvwContactAssignedTo"
			Me.userControlDataGridvwContactAssignedTo.Tag = "xContacts"
			Me.userControlDataGridvwContactAssignedTo.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwContactAssignedTo.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwContactAssignedTo.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwContactAssignedTo.FillAtStartup = False
			Me.userControlDataGridvwContactAssignedTo.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwContactAssignedTo.InitializeRow, AddressOf Me.vwContactAssignedToUserDataGrid_InitializeRow
			Me.userControlDataGridvwContactAssignedTo.DisplayLayout.BandsSerializer.Add(vwContactAssignedToChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwContactAssignedTo})
			Me.Name = "vwContactAssignedToUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwContactAssignedToUserDataGrid_Load
			CType(Me.userControlDataGridvwContactAssignedTo, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
