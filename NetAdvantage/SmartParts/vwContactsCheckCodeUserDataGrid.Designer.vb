Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwContactsCheckCodeUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwContactsCheckCodeUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwContactsCheckCode As NetAdvantage.Controls.vwContactsCheckCodeDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwContactsCheckCode = New NetAdvantage.Controls.vwContactsCheckCodeDataGrid()
			CType(Me.userControlDataGridvwContactsCheckCode, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwContactsCheckCodeChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xContacts", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactCode")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactIsActive")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwContactsCheckCodeContactIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwContactsCheckCodeContactCodeDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwContactsCheckCodeContactIsActiveDescription
			UltraGridColumn3.Width = 135
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			vwContactsCheckCodeChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwContactsCheckCodeChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwContactsCheckCodeChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			Me.userControlDataGridvwContactsCheckCode.Visible = True
			Me.userControlDataGridvwContactsCheckCode.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwContactsCheckCode.Name = "userControlDataGridvwContactsCheckCode"
			Me.userControlDataGridvwContactsCheckCode.Tag = "xContacts"
			Me.userControlDataGridvwContactsCheckCode.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwContactsCheckCode.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwContactsCheckCode.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwContactsCheckCode.FillAtStartup = False
			Me.userControlDataGridvwContactsCheckCode.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwContactsCheckCode.InitializeRow, AddressOf Me.vwContactsCheckCodeUserDataGrid_InitializeRow
			Me.userControlDataGridvwContactsCheckCode.DisplayLayout.BandsSerializer.Add(vwContactsCheckCodeChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwContactsCheckCode})
			Me.Name = "vwContactsCheckCodeUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwContactsCheckCodeUserDataGrid_Load
			CType(Me.userControlDataGridvwContactsCheckCode, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
