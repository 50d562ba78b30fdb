Imports DeKlarit.Resources.Helper

Namespace SmartParts
Partial Class xContactAttachmentUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
    
    Private userControlDataGridxContactAttachment As NetAdvantage.Controls.xContactAttachmentDataGrid
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.userControlDataGridxContactAttachment = New NetAdvantage.Controls.xContactAttachmentDataGrid()
        CType(Me.userControlDataGridxContactAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'userControlDataGridxContactAttachment
        '
        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAttachment", -1)
        Dim AttachmentFileName_col As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim AttachmentFileName_cell As Infragistics.Win.Appearance
        Dim AttachmentID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        AttachmentFileName_col = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentFileName")
        Dim AttachmentID_cell As Infragistics.Win.Appearance
        Dim AttachmentTypeID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeID")
        Dim AttachmentTypeID_cell As Infragistics.Win.Appearance
        Dim ContactID_col As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
        Me.SuspendLayout()
        '
        'AttachmentID_col
        '
        AttachmentID_cell = New Infragistics.Win.Appearance()
        AttachmentID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AttachmentID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        AttachmentID_col.Header.Caption = StringResources.xContactAttachmentAttachmentIDDescription
        AttachmentID_col.Width = 105
        AttachmentID_cell.TextHAlign = Infragistics.Win.HAlign.Right
        AttachmentID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AttachmentID_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AttachmentID_col.Format = ""
        AttachmentID_col.CellAppearance = CType(AttachmentID_cell, Infragistics.Win.AppearanceBase)
        AttachmentID_col.Hidden = True
        '
        'AttachmentFileName_col
        '
        AttachmentFileName_cell = New Infragistics.Win.Appearance()
        AttachmentFileName_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AttachmentFileName_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        AttachmentFileName_col.Header.Caption = StringResources.xContactAttachmentAttachmentFileNameDescription
        AttachmentFileName_col.Width = 296
        AttachmentFileName_col.Format = ""
        AttachmentFileName_col.CellAppearance = CType(AttachmentFileName_cell, Infragistics.Win.AppearanceBase)
        '
        'AttachmentTypeID_col
        '
        AttachmentTypeID_cell = New Infragistics.Win.Appearance()
        AttachmentTypeID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        AttachmentTypeID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        AttachmentTypeID_col.Header.Caption = StringResources.xContactAttachmentAttachmentTypeIDDescription
        AttachmentTypeID_col.Width = 139
        AttachmentTypeID_cell.TextHAlign = Infragistics.Win.HAlign.Right
        AttachmentTypeID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
        AttachmentTypeID_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        AttachmentTypeID_col.Format = ""
        AttachmentTypeID_col.CellAppearance = CType(AttachmentTypeID_cell, Infragistics.Win.AppearanceBase)
        '
        'ContactID_col
        '
        Dim ContactID_cell As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        ContactID_col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        ContactID_col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        ContactID_col.Header.Caption = StringResources.xContactAttachmentContactIDDescription
        ContactID_col.Width = 99
        ContactID_cell.TextHAlign = Infragistics.Win.HAlign.Right
        ContactID_col.MaskInput = "{LOC}-nnnnnnnnnnnn"
        ContactID_col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ContactID_col.Format = ""
        ContactID_col.CellAppearance = CType(ContactID_cell, Infragistics.Win.AppearanceBase)
        '
        'Band0
        '
        Band0.Columns.Add(AttachmentFileName_col)
        AttachmentFileName_col.Header.VisiblePosition = 0
        Band0.Columns.Add(AttachmentTypeID_col)
        AttachmentTypeID_col.Header.VisiblePosition = 1
        Band0.Columns.Add(ContactID_col)
        ContactID_col.Header.VisiblePosition = 2
        Band0.Columns.Add(AttachmentID_col)
        AttachmentID_col.Header.VisiblePosition = 3

        Me.userControlDataGridxContactAttachment.Visible = True
        Me.userControlDataGridxContactAttachment.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridxContactAttachment.Name = "userControlDataGridxContactAttachment"
        Me.userControlDataGridxContactAttachment.Tag = "xAttachment"
        Me.userControlDataGridxContactAttachment.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridxContactAttachment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.userControlDataGridxContactAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridxContactAttachment.FillAtStartup = False
        Me.userControlDataGridxContactAttachment.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'xContactAttachmentUserDataGrid
        '
        AddHandler Me.userControlDataGridxContactAttachment.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.xContactAttachmentUserDataGrid_InitializeRow)
        Me.userControlDataGridxContactAttachment.DisplayLayout.BandsSerializer.Add(Band0)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxContactAttachment})
        Me.Name = "xContactAttachmentUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.xContactAttachmentUserDataGrid_Load)
        CType(Me.userControlDataGridxContactAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    
#End Region

End Class
End Namespace
