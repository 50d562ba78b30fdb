Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwAddressTypesUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwAddressTypesUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwAddressTypes As NetAdvantage.Controls.vwAddressTypesDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwAddressTypes = New NetAdvantage.Controls.vwAddressTypesDataGrid()
			CType(Me.userControlDataGridvwAddressTypes, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwAddressTypesChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAddressTypes", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeName")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwAddressTypesAddressTypeIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwAddressTypesAddressTypeNameDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			vwAddressTypesChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwAddressTypesChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			Me.userControlDataGridvwAddressTypes.Visible = True
			Me.userControlDataGridvwAddressTypes.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwAddressTypes.Name = "userControlDataGridvwAddressTypes"
			Me.userControlDataGridvwAddressTypes.Tag = "xAddressTypes"
			Me.userControlDataGridvwAddressTypes.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwAddressTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwAddressTypes.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwAddressTypes.FillAtStartup = False
			Me.userControlDataGridvwAddressTypes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwAddressTypes.InitializeRow, AddressOf Me.vwAddressTypesUserDataGrid_InitializeRow
			Me.userControlDataGridvwAddressTypes.DisplayLayout.BandsSerializer.Add(vwAddressTypesChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAddressTypes})
			Me.Name = "vwAddressTypesUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwAddressTypesUserDataGrid_Load
			CType(Me.userControlDataGridvwAddressTypes, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
