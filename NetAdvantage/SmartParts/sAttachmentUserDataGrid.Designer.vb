Namespace SmartParts
    Partial Class sAttachmentUserDataGrid
        Inherits System.Windows.Forms.UserControl

        ' UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        ' Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        Private userControlDataGridsAttachment As NetAdvantage.Controls.sAttachmentDataGrid

        ' NOTE: The following procedure is required by the Windows Form Designer
        ' It can be modified using the Windows Form Designer.  
        ' Do not modify it using the code editor.
        Private Sub InitializeComponent()
            Me.userControlDataGridsAttachment = New NetAdvantage.Controls.sAttachmentDataGrid
            CType(Me.userControlDataGridsAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim sAttachmentBand As New Infragistics.Win.UltraWinGrid.UltraGridBand("xAttachment", -1)
            Dim sAttachmentAttachmentID_Col As New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
            Dim sAttachmentAttachmentFileName_Col As New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentFileName")
            Dim sAttachmentAttachmentTypeDescription_Col As New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeDescription")
            Me.SuspendLayout()
            ' 
            ' sAttachmentAttachmentID_Col
            ' 
            Dim sAttachment_AttachmentID_Col_Appearance As New Infragistics.Win.Appearance()
            sAttachmentAttachmentID_Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            sAttachmentAttachmentID_Col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            sAttachmentAttachmentID_Col.Header.Caption = StringResources.sAttachmentAttachmentIDDescription
            sAttachmentAttachmentID_Col.Width = 105
            sAttachment_AttachmentID_Col_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            sAttachmentAttachmentID_Col.MaskInput = "{LOC}-nnnnnnnnnnnn"
            sAttachmentAttachmentID_Col.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            sAttachmentAttachmentID_Col.Format = ""
            sAttachmentAttachmentID_Col.CellAppearance = sAttachment_AttachmentID_Col_Appearance
            ' 
            ' sAttachmentAttachmentFileName_Col
            ' 
            Dim sAttachment_AttachmentFileName_Col_Appearance As New Infragistics.Win.Appearance()
            sAttachmentAttachmentFileName_Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            sAttachmentAttachmentFileName_Col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            sAttachmentAttachmentFileName_Col.Header.Caption = StringResources.sAttachmentAttachmentFileNameDescription
            sAttachmentAttachmentFileName_Col.Width = 296
            sAttachmentAttachmentFileName_Col.Format = ""
            sAttachmentAttachmentFileName_Col.CellAppearance = sAttachment_AttachmentFileName_Col_Appearance
            ' 
            ' sAttachmentAttachmentTypeDescription_Col
            ' 
            Dim sAttachment_AttachmentTypeDescription_Col_Appearance As New Infragistics.Win.Appearance()
            sAttachmentAttachmentTypeDescription_Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            sAttachmentAttachmentTypeDescription_Col.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            sAttachmentAttachmentTypeDescription_Col.Header.Caption = StringResources.sAttachmentAttachmentTypeDescriptionDescription
            sAttachmentAttachmentTypeDescription_Col.Width = 296
            sAttachmentAttachmentTypeDescription_Col.Format = ""
            sAttachmentAttachmentTypeDescription_Col.CellAppearance = sAttachment_AttachmentTypeDescription_Col_Appearance
            ' 
            ' sAttachmentBand
            ' 
            sAttachmentBand.Columns.Add(sAttachmentAttachmentID_Col)
            sAttachmentAttachmentID_Col.Header.VisiblePosition = 0
            sAttachmentBand.Columns.Add(sAttachmentAttachmentFileName_Col)
            sAttachmentAttachmentFileName_Col.Header.VisiblePosition = 1
            sAttachmentBand.Columns.Add(sAttachmentAttachmentTypeDescription_Col)
            sAttachmentAttachmentTypeDescription_Col.Header.VisiblePosition = 2
            ' 
            ' userControlDataGridsAttachment
            ' 
            Me.userControlDataGridsAttachment.Visible = True
            Me.userControlDataGridsAttachment.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridsAttachment.Name = "userControlDataGridsAttachment"
            Me.userControlDataGridsAttachment.Tag = "xAttachment"
            Me.userControlDataGridsAttachment.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridsAttachment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridsAttachment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridsAttachment.FillAtStartup = False
            Me.userControlDataGridsAttachment.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridsAttachment.InitializeRow, AddressOf Me.sAttachmentUserDataGrid_InitializeRow
            Me.userControlDataGridsAttachment.DisplayLayout.BandsSerializer.Add(sAttachmentBand)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridsAttachment})
            Me.Name = "sAttachmentUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.sAttachmentUserDataGrid_Load
            CType(Me.userControlDataGridsAttachment, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
