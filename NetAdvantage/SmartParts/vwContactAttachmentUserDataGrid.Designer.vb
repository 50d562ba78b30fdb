Imports System.ComponentModel
Imports NetAdvantage.Controls
Imports DeKlarit.Win
Imports Infragistics.Win

Namespace SmartParts

    Partial Public Class vwContactAttachmentUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'vwContactAttachmentUserDataGrid overrides dispose to clean up the component list.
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
		Private userControlDataGridvwContactAttachment As NetAdvantage.Controls.vwContactAttachmentDataGrid
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.userControlDataGridvwContactAttachment = New NetAdvantage.Controls.vwContactAttachmentDataGrid()
			CType(Me.userControlDataGridvwContactAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
			Dim vwContactAttachmentChildBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAttachment", -1)
			Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
			Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentFileName")
			Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeID")
			Me.SuspendLayout()
			Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn1.Header.Caption = StringResources.vwContactAttachmentAttachmentIDDescription
			UltraGridColumn1.Width = 99
			Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn1.Format = ""
			UltraGridColumn1.CellAppearance = Appearance1
			Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn2.Header.Caption = StringResources.vwContactAttachmentAttachmentFileNameDescription
			UltraGridColumn2.Width = 296
			UltraGridColumn2.Format = ""
			UltraGridColumn2.CellAppearance = Appearance2
			Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
			UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
			UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
			UltraGridColumn3.Header.Caption = StringResources.vwContactAttachmentAttachmentTypeIDDescription
			UltraGridColumn3.Width = 99
			Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
			UltraGridColumn3.MaskInput = "{LOC}-nnnnnnnnnnnn"
			UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
			UltraGridColumn3.Format = ""
			UltraGridColumn3.CellAppearance = Appearance3
			vwContactAttachmentChildBand1.Columns.Add(UltraGridColumn1)
			UltraGridColumn1.Header.VisiblePosition = 0
			vwContactAttachmentChildBand1.Columns.Add(UltraGridColumn2)
			UltraGridColumn2.Header.VisiblePosition = 1
			vwContactAttachmentChildBand1.Columns.Add(UltraGridColumn3)
			UltraGridColumn3.Header.VisiblePosition = 2
			Me.userControlDataGridvwContactAttachment.Visible = True
			Me.userControlDataGridvwContactAttachment.Location = New System.Drawing.Point(0, 0)
			Me.userControlDataGridvwContactAttachment.Name = "userControlDataGridvwContactAttachment"
			Me.userControlDataGridvwContactAttachment.Tag = "xAttachment"
			Me.userControlDataGridvwContactAttachment.Size = New System.Drawing.Size(512, 324)
			Me.userControlDataGridvwContactAttachment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
			Me.userControlDataGridvwContactAttachment.Dock = System.Windows.Forms.DockStyle.Fill
			Me.userControlDataGridvwContactAttachment.FillAtStartup = False
			Me.userControlDataGridvwContactAttachment.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
			AddHandler Me.userControlDataGridvwContactAttachment.InitializeRow, AddressOf Me.vwContactAttachmentUserDataGrid_InitializeRow
			Me.userControlDataGridvwContactAttachment.DisplayLayout.BandsSerializer.Add(vwContactAttachmentChildBand1)
			Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwContactAttachment})
			Me.Name = "vwContactAttachmentUserDataGrid"
			Me.Size = New System.Drawing.Size(512, 324)
			AddHandler Me.Load, AddressOf Me.vwContactAttachmentUserDataGrid_Load
			CType(Me.userControlDataGridvwContactAttachment, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

    End Class

End Namespace
