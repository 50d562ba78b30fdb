Imports NetAdvantage.Controls


Namespace SmartParts

     Partial Class vwAssetAttachmentUserDataGrid

         '
         ' Clean up any resources being used.
         '
         Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
             If disposing Then
                 If Not (components Is Nothing) Then
                     components.Dispose()
                 End If
             End If
             MyBase.Dispose(disposing)
         End Sub

#Region " Component Designer generated code "

         'Required by the Windows Form Designer
         Private components As System.ComponentModel.IContainer = Nothing

         Private userControlDataGridvwAssetAttachment As vwAssetAttachmentDataGrid

         Private Sub InitializeComponent()
				userControlDataGridvwAssetAttachment = New vwAssetAttachmentDataGrid
             CType(userControlDataGridvwAssetAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
					Dim band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetAttachment", -1)
					Dim column0 As Infragistics.Win.UltraWinGrid.UltraGridColumn
					Dim appearance4 As Infragistics.Win.Appearance
		Dim column3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetAttachmentID")
		Dim appearance1 As Infragistics.Win.Appearance
		Dim column4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
		column0 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetAttachmentFileName")
		Dim appearance2 As Infragistics.Win.Appearance
		Dim column5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeDescription")
		Me.SuspendLayout()
		appearance1 = New Infragistics.Win.Appearance
		column3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		column3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		column3.Header.Caption = StringResources.vwAssetAttachmentAssetAttachmentIDDescription
		column3.Width = 146
		appearance1.TextHAlign = Infragistics.Win.HAlign.Right
		column3.MaskInput = "{LOC}-nnnnnnnnnnnn"
		column3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		column3.Format = ""
		column3.CellAppearance = appearance1
		appearance2 = New Infragistics.Win.Appearance
		column4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		column4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		column4.Header.Caption = StringResources.vwAssetAttachmentAssetIDDescription
		column4.Width = 99
		appearance2.TextHAlign = Infragistics.Win.HAlign.Right
		column4.MaskInput = "{LOC}-nnnnnnnnnnnn"
		column4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		column4.Format = ""
		column4.CellAppearance = appearance2
		appearance4 = New Infragistics.Win.Appearance
		column0.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		column0.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		column0.Header.Caption = StringResources.vwAssetAttachmentAssetAttachmentFileNameDescription
		column0.Width = 296
		column0.Format = ""
		column0.CellAppearance = appearance4
		Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		column5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		column5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		column5.Header.Caption = StringResources.vwAssetAttachmentAttachmentTypeDescriptionDescription
		column5.Width = 296
		column5.Format = ""
		column5.CellAppearance = appearance5
		band0.Columns.Add(column3)
		column3.Header.VisiblePosition = 0
		band0.Columns.Add(column4)
		column4.Header.VisiblePosition = 1
		band0.Columns.Add(column0)
		column0.Header.VisiblePosition = 2
		band0.Columns.Add(column5)
		column5.Header.VisiblePosition = 3
		'
		'userControlDataGridvwAssetAttachment
		'
		Me.userControlDataGridvwAssetAttachment.Visible = true
		Me.userControlDataGridvwAssetAttachment.Location = New System.Drawing.Point(0,0)
		Me.userControlDataGridvwAssetAttachment.Name = "userControlDataGridvwAssetAttachment"
		Me.userControlDataGridvwAssetAttachment.Tag = "eaAssetAttachment"
		Me.userControlDataGridvwAssetAttachment.Size = New System.Drawing.Size(512,324)
		Me.userControlDataGridvwAssetAttachment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
		Me.userControlDataGridvwAssetAttachment.Dock = System.Windows.Forms.DockStyle.Fill
		Me.userControlDataGridvwAssetAttachment.FillAtStartup = False
		Me.userControlDataGridvwAssetAttachment.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
		AddHandler Me.userControlDataGridvwAssetAttachment.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.vwAssetAttachmentUserDataGrid_InitializeRow)
	Me.userControlDataGridvwAssetAttachment.DisplayLayout.BandsSerializer.Add(band0)
		'
		'vwAssetAttachmentUserDataGrid
		'
		Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAssetAttachment})
		Me.Name = "vwAssetAttachmentUserDataGrid"
		Me.Size = New System.Drawing.Size(512,324)
		AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwAssetAttachmentUserDataGrid_Load)
		CType(userControlDataGridvwAssetAttachment, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(false)
         End Sub
#End Region

     End Class
End Namespace
