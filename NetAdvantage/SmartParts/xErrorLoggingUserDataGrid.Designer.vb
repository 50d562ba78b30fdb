Option Explicit On 

Imports DeKlarit.Resources

Namespace SmartParts

	Partial Class xErrorLoggingUserDataGrid
		Inherits System.Windows.Forms.UserControl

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

		Private userControlDataGridxErrorLogging As NetAdvantage.Controls.xErrorLoggingDataGrid

		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.  
		'Do not modify it using the code editor.
		Private Sub InitializeComponent()
			Me.userControlDataGridxErrorLogging = New NetAdvantage.Controls.xErrorLoggingDataGrid
			CType(Me.userControlDataGridxErrorLogging, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xErrorLogging", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LogId")
			Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LogDescription")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LogDate")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
			Me.SuspendLayout()
			'
			'UltraGridColumn1
			'
			Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.xErrorLoggingLogIdDescription
			UltraGridColumn1.Width = 99
			Appearance10.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance10
			UltraGridColumn1.Hidden = True
			'
			'UltraGridColumn5
			'
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
			UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn5.Header.Caption = StringResources.xErrorLoggingLogDescriptionDescription
			UltraGridColumn5.Width = 119
			Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
			UltraGridColumn5.MaskInput = ""
			UltraGridColumn5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn5.Format = ""
			UltraGridColumn5.CellAppearance = Appearance2
			'
			'UltraGridColumn3
			'
			Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.xErrorLoggingLogDateDescription
			UltraGridColumn3.Width = 100
			UltraGridColumn3.MinValue = Date.MinValue
			UltraGridColumn3.MaxValue = Date.MaxValue
			UltraGridColumn3.Format = "d"
			UltraGridColumn3.CellAppearance = Appearance5
			'
			'UltraGridColumn2
			'
			Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.xErrorLoggingUserIDDescription
			UltraGridColumn2.Width = 99
			Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn2.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance4
			Band0.Columns.Add(UltraGridColumn5)
			UltraGridColumn5.Header.VisiblePosition = 0
			Band0.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 1
			Band0.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 2
			Band0.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 3
			'
			'userControlDataGridxErrorLogging
			'
			Me.userControlDataGridxErrorLogging.Visible = True
			Me.userControlDataGridxErrorLogging.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridxErrorLogging.Name = "userControlDataGridxErrorLogging"
			Me.userControlDataGridxErrorLogging.Tag = "xErrorLogging"
			Me.userControlDataGridxErrorLogging.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridxErrorLogging.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridxErrorLogging.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridxErrorLogging.FillAtStartup = False
			Me.userControlDataGridxErrorLogging.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridxErrorLogging.InitializeRow, AddressOf Me.xErrorLoggingUserDataGrid_InitializeRow
			Me.userControlDataGridxErrorLogging.DisplayLayout.BandsSerializer.Add(Band0)
			'
			'xErrorLoggingUserDataGrid
			'
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxErrorLogging})
			Me.Name = "xErrorLoggingUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.xErrorLoggingUserDataGrid_Load
			CType(Me.userControlDataGridxErrorLogging, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

	End Class

End Namespace
