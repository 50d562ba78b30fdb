Imports NetAdvantage.Controls
Imports NetAdvantage.StringResources

Namespace SmartParts

Partial Public Class vwReasonUserDataGrid

	Private userControlDataGridvwReason As NetAdvantage.Controls.vwReasonDataGrid

    'UserControl overrides dispose to clean up the component list.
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
    Private Sub InitializeComponent()
		Me.userControlDataGridvwReason = New NetAdvantage.Controls.vwReasonDataGrid
		CType(Me.userControlDataGridvwReason, System.ComponentModel.ISupportInitialize).BeginInit()
		Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaReason", -1)
		Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn
		Dim Appearance1 As Infragistics.Win.Appearance
		Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonID")
		UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonDescription")
		Dim Appearance2 As Infragistics.Win.Appearance
		Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonNo")
		Me.SuspendLayout()
		Appearance2 = New Infragistics.Win.Appearance
		UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		UltraGridColumn2.Header.Caption = vwReasonReasonIDDescription
		UltraGridColumn2.Width = 99
		Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
		UltraGridColumn2.MaskInput = "{LOC}-nnnnnnnnnnnn"
		UltraGridColumn2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		UltraGridColumn2.Format = ""
		UltraGridColumn2.CellAppearance = Appearance2
		Appearance1 = New Infragistics.Win.Appearance
		UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		UltraGridColumn1.Header.Caption = vwReasonReasonDescriptionDescription
		UltraGridColumn1.Width = 296
		UltraGridColumn1.Format = ""
		UltraGridColumn1.CellAppearance = Appearance1
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		UltraGridColumn3.Header.Caption = vwReasonReasonNoDescription
		UltraGridColumn3.Width = 78
		Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
		UltraGridColumn3.MaskInput = "{LOC}-nnnnn"
		UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		UltraGridColumn3.Format = ""
		UltraGridColumn3.CellAppearance = Appearance3
		UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn1, UltraGridColumn3})
		UltraGridColumn2.Header.VisiblePosition = 0
		UltraGridColumn1.Header.VisiblePosition = 1
		UltraGridColumn3.Header.VisiblePosition = 2
		Me.userControlDataGridvwReason.Visible = True
		Me.userControlDataGridvwReason.Location = New System.Drawing.Point(0, 0)
		Me.userControlDataGridvwReason.Name = "userControlDataGridvwReason"
		Me.userControlDataGridvwReason.Tag = "eaReason"
		Me.userControlDataGridvwReason.Size = New System.Drawing.Size(512, 324)
		Me.userControlDataGridvwReason.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
		Me.userControlDataGridvwReason.Dock = System.Windows.Forms.DockStyle.Fill
		Me.userControlDataGridvwReason.FillAtStartup = False
		Me.userControlDataGridvwReason.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
		Me.userControlDataGridvwReason.Name = "userControlDataGridvwReason"
		Me.userControlDataGridvwReason.Size = New System.Drawing.Size(505, 317)
		Me.userControlDataGridvwReason.TabIndex = 1
		Me.userControlDataGridvwReason.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReason})
		Me.Name = "vwReasonUserDataGrid"
		Me.Size = New System.Drawing.Size(512, 324)
		AddHandler Me.Load, AddressOf Me.vwReasonUserDataGrid_Load
		AddHandler userControlDataGridvwReason.InitializeRow, AddressOf vwReasonUserDataGrid_InitializeRow
		CType(userControlDataGridvwReason, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
