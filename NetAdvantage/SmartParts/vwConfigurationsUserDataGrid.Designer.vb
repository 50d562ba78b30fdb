Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwConfigurationsUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwConfigurationsUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwConfigurations As NetAdvantage.Controls.vwConfigurationsDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwConfigurations = New NetAdvantage.Controls.vwConfigurationsDataGrid()
			CType(Me.userControlDataGridvwConfigurations, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwConfigurationsChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xConfigurations", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConfigurationKey")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConfigurationValue")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConfigurationPC")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwConfigurationsConfigurationKeyDescription
			UltraGridColumn1.Width = 296
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwConfigurationsConfigurationValueDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwConfigurationsConfigurationPCDescription
			UltraGridColumn3.Width = 296
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			vwConfigurationsChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwConfigurationsChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwConfigurationsChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			Me.userControlDataGridvwConfigurations.Visible = True
			Me.userControlDataGridvwConfigurations.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwConfigurations.Name = "userControlDataGridvwConfigurations"
			Me.userControlDataGridvwConfigurations.Tag = "xConfigurations"
			Me.userControlDataGridvwConfigurations.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwConfigurations.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwConfigurations.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwConfigurations.FillAtStartup = False
			Me.userControlDataGridvwConfigurations.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwConfigurations.InitializeRow, AddressOf Me.vwConfigurationsUserDataGrid_InitializeRow
			Me.userControlDataGridvwConfigurations.DisplayLayout.BandsSerializer.Add(vwConfigurationsChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwConfigurations})
			Me.Name = "vwConfigurationsUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwConfigurationsUserDataGrid_Load
			CType(Me.userControlDataGridvwConfigurations, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
