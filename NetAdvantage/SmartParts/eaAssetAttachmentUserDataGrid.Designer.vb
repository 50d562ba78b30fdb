Imports DeKlarit.Win.Helper
Imports DeKlaritLibrary.Helper
Imports Deklarit.Practices.CompositeUI
Imports DeKlaritLibrary.Constants
Imports WinGeneratorInfragistics1Module.Reports
Imports Weldenex.Constants

Namespace SmartParts
Partial Class eaAssetAttachmentUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private userControlDataGrideaAssetAttachment As NetAdvantage.Controls.eaAssetAttachmentDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.userControlDataGrideaAssetAttachment = New NetAdvantage.Controls.eaAssetAttachmentDataGrid()
        CType(Me.userControlDataGrideaAssetAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetAttachment", -1)
        Dim AssetAttachmentFileName As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim AssetAttachmentFileName_appearance As Infragistics.Win.Appearance
        Dim AssetAttachmentID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetAttachmentID")
        Dim AssetAttachmentID_appearance As Infragistics.Win.Appearance
        Dim AssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
        AssetAttachmentFileName = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetAttachmentFileName")
        Dim AssetID_appearance As Infragistics.Win.Appearance
        Dim AttachmentTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeID")
        Dim AttachmentTypeID_appearance As Infragistics.Win.Appearance
        Me.SuspendLayout()
        AssetAttachmentID_appearance = New Infragistics.Win.Appearance()
        AssetAttachmentID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetAttachmentID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetAttachmentID.Header.Caption = StringResources.eaAssetAttachmentAssetAttachmentIDDescription
        AssetAttachmentID.Width = 146
        AssetAttachmentID_appearance.TextHAlign = Infragistics.Win.HAlign.Right
        AssetAttachmentID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetAttachmentID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetAttachmentID.Format = ""
        AssetAttachmentID.CellAppearance = AssetAttachmentID_appearance
        AssetAttachmentID.Hidden = True
        AssetID_appearance = New Infragistics.Win.Appearance()
        AssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetID.Header.Caption = StringResources.eaAssetAttachmentAssetIDDescription
        AssetID.Width = 99
        AssetID_appearance.TextHAlign = Infragistics.Win.HAlign.Right
        AssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AssetID.Format = ""
        AssetID.CellAppearance = AssetID_appearance
        AssetAttachmentFileName_appearance = New Infragistics.Win.Appearance()
        AssetAttachmentFileName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AssetAttachmentFileName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AssetAttachmentFileName.Header.Caption = StringResources.eaAssetAttachmentAssetAttachmentFileNameDescription
        AssetAttachmentFileName.Width = 296
        AssetAttachmentFileName.Format = ""
        AssetAttachmentFileName.CellAppearance = AssetAttachmentFileName_appearance
        AttachmentTypeID_appearance = New Infragistics.Win.Appearance()
        AttachmentTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AttachmentTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        AttachmentTypeID.Header.Caption = StringResources.eaAssetAttachmentAttachmentTypeIDDescription
        AttachmentTypeID.Width = 139
        AttachmentTypeID_appearance.TextHAlign = Infragistics.Win.HAlign.Right
        AttachmentTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AttachmentTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AttachmentTypeID.Format = ""
        AttachmentTypeID.CellAppearance = AttachmentTypeID_appearance
        UltraGridBand1.Columns.Add(AssetID)
        AssetID.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(AssetAttachmentFileName)
        AssetAttachmentFileName.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(AttachmentTypeID)
        AttachmentTypeID.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(AssetAttachmentID)
        AssetAttachmentID.Header.VisiblePosition = 3
        Me.userControlDataGrideaAssetAttachment.Visible = True
        Me.userControlDataGrideaAssetAttachment.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaAssetAttachment.Name = "userControlDataGrideaAssetAttachment"
        Me.userControlDataGrideaAssetAttachment.Tag = "eaAssetAttachment"
        Me.userControlDataGrideaAssetAttachment.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaAssetAttachment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaAssetAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaAssetAttachment.FillAtStartup = False
        Me.userControlDataGrideaAssetAttachment.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaAssetAttachment.InitializeRow, AddressOf eaAssetAttachmentUserDataGrid_InitializeRow
        Me.userControlDataGrideaAssetAttachment.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaAssetAttachment})
        Me.Name = "eaAssetAttachmentUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler MyBase.Load, AddressOf Me.eaAssetAttachmentUserDataGrid_Load
        CType(Me.userControlDataGrideaAssetAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

#End Region

End Class
End Namespace
