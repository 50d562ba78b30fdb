Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwDefaultsUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwDefaultsUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwDefaults As NetAdvantage.Controls.vwDefaultsDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwDefaults = New NetAdvantage.Controls.vwDefaultsDataGrid()
			CType(Me.userControlDataGridvwDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwDefaultsChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xDefaults", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultKey")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultValue")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwDefaultsDefaultKeyDescription
			UltraGridColumn1.Width = 296
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwDefaultsDefaultValueDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			vwDefaultsChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwDefaultsChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			Me.userControlDataGridvwDefaults.Visible = True
			Me.userControlDataGridvwDefaults.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwDefaults.Name = "userControlDataGridvwDefaults"
			Me.userControlDataGridvwDefaults.Tag = "xDefaults"
			Me.userControlDataGridvwDefaults.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwDefaults.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwDefaults.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwDefaults.FillAtStartup = False
			Me.userControlDataGridvwDefaults.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwDefaults.InitializeRow, AddressOf Me.vwDefaultsUserDataGrid_InitializeRow
			Me.userControlDataGridvwDefaults.DisplayLayout.BandsSerializer.Add(vwDefaultsChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwDefaults})
			Me.Name = "vwDefaultsUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwDefaultsUserDataGrid_Load
			CType(Me.userControlDataGridvwDefaults, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
