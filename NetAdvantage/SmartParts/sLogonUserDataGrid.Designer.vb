Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class sLogonUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'sLogonUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridsLogon As NetAdvantage.Controls.sLogonDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridsLogon = New NetAdvantage.Controls.sLogonDataGrid()
			CType(Me.userControlDataGridsLogon, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim sLogonChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xUsers", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserIsActive")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeLevel")
			Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrivilegeDescription")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.sLogonUserIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.sLogonUserIsActiveDescription
			UltraGridColumn2.Width = 135
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.sLogonPrivilegeLevelDescription
			UltraGridColumn3.Width = 99
			Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn3.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn4.Header.Caption = StringResources.sLogonPrivilegeDescriptionDescription
			UltraGridColumn4.Width = 296
			UltraGridColumn4.Format = ""
			UltraGridColumn4.CellAppearance = Appearance4
			sLogonChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			sLogonChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			sLogonChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			sLogonChildBand1.Columns.Add(UltraGridColumn4)
			UltraGridColumn4.Header.VisiblePosition = 3
			Me.userControlDataGridsLogon.Visible = True
			Me.userControlDataGridsLogon.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridsLogon.Name = "userControlDataGridsLogon"
			Me.userControlDataGridsLogon.Tag = "xUsers"
			Me.userControlDataGridsLogon.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridsLogon.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridsLogon.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridsLogon.FillAtStartup = False
			Me.userControlDataGridsLogon.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridsLogon.InitializeRow, AddressOf Me.sLogonUserDataGrid_InitializeRow
			Me.userControlDataGridsLogon.DisplayLayout.BandsSerializer.Add(sLogonChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsLogon})
			Me.Name = "sLogonUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.sLogonUserDataGrid_Load
			CType(Me.userControlDataGridsLogon, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
