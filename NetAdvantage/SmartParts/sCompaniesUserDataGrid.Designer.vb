Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class sCompaniesUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'sCompaniesUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridsCompanies As NetAdvantage.Controls.sCompaniesDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridsCompanies = New NetAdvantage.Controls.sCompaniesDataGrid()
			CType(Me.userControlDataGridsCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim sCompaniesChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xCompanies", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompanyID")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.sCompaniesCompanyIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			sCompaniesChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			Me.userControlDataGridsCompanies.Visible = True
			Me.userControlDataGridsCompanies.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridsCompanies.Name = "userControlDataGridsCompanies"
			Me.userControlDataGridsCompanies.Tag = "xCompanies"
			Me.userControlDataGridsCompanies.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridsCompanies.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridsCompanies.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridsCompanies.FillAtStartup = False
			Me.userControlDataGridsCompanies.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridsCompanies.InitializeRow, AddressOf Me.sCompaniesUserDataGrid_InitializeRow
			Me.userControlDataGridsCompanies.DisplayLayout.BandsSerializer.Add(sCompaniesChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsCompanies})
			Me.Name = "sCompaniesUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.sCompaniesUserDataGrid_Load
			CType(Me.userControlDataGridsCompanies, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
