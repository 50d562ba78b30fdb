Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwLicensesUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwLicensesUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwLicenses As NetAdvantage.Controls.vwLicensesDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwLicenses = New NetAdvantage.Controls.vwLicensesDataGrid()
			CType(Me.userControlDataGridvwLicenses, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwLicensesChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xLicenses", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseKey")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseValue")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwLicensesLicenseKeyDescription
			UltraGridColumn1.Width = 296
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwLicensesLicenseValueDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			vwLicensesChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwLicensesChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			Me.userControlDataGridvwLicenses.Visible = True
			Me.userControlDataGridvwLicenses.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwLicenses.Name = "userControlDataGridvwLicenses"
			Me.userControlDataGridvwLicenses.Tag = "xLicenses"
			Me.userControlDataGridvwLicenses.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwLicenses.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwLicenses.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwLicenses.FillAtStartup = False
			Me.userControlDataGridvwLicenses.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwLicenses.InitializeRow, AddressOf Me.vwLicensesUserDataGrid_InitializeRow
			Me.userControlDataGridvwLicenses.DisplayLayout.BandsSerializer.Add(vwLicensesChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwLicenses})
			Me.Name = "vwLicensesUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwLicensesUserDataGrid_Load
			CType(Me.userControlDataGridvwLicenses, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
