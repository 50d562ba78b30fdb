Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xContactAttachmentTypeUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxContactAttachmentType As xContactAttachmentTypeDataGrid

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
            Me.userControlDataGridxContactAttachmentType = New xContactAttachmentTypeDataGrid
            CType(userControlDataGridxContactAttachmentType, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAttachmentType", -1)
            Dim AttachmentTypeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeID")
            Dim AttachmentTypeDescription_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeDescription")
            Me.SuspendLayout()
            '
            'AttachmentTypeID_Column
            '
            Dim AppearanceForAttachmentTypeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AttachmentTypeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AttachmentTypeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AttachmentTypeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactAttachmentTypeAttachmentTypeIDDescription
            AttachmentTypeID_Column.Width = 139
            AppearanceForAttachmentTypeID.TextHAlign = Infragistics.Win.HAlign.Right
            AttachmentTypeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            AttachmentTypeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AttachmentTypeID_Column.Format = ""
            AttachmentTypeID_Column.CellAppearance = AppearanceForAttachmentTypeID
            AttachmentTypeID_Column.Hidden = True
            '
            'AttachmentTypeDescription_Column
            '
            Dim AppearanceForAttachmentTypeDescription As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AttachmentTypeDescription_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AttachmentTypeDescription_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AttachmentTypeDescription_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xContactAttachmentTypeAttachmentTypeDescriptionDescription
            AttachmentTypeDescription_Column.Width = 296
            AttachmentTypeDescription_Column.Format = ""
            AttachmentTypeDescription_Column.CellAppearance = AppearanceForAttachmentTypeDescription
            UltraGridBand1.Columns.Add(AttachmentTypeDescription_Column)
            AttachmentTypeDescription_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(AttachmentTypeID_Column)
            AttachmentTypeID_Column.Header.VisiblePosition = 1
            '
            'userControlDataGridxContactAttachmentType
            '
            Me.userControlDataGridxContactAttachmentType.Visible = True
            Me.userControlDataGridxContactAttachmentType.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxContactAttachmentType.Name = "userControlDataGridxContactAttachmentType"
            Me.userControlDataGridxContactAttachmentType.Tag = "xAttachmentType"
            Me.userControlDataGridxContactAttachmentType.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxContactAttachmentType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxContactAttachmentType.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxContactAttachmentType.FillAtStartup = False
            Me.userControlDataGridxContactAttachmentType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxContactAttachmentType.InitializeRow, AddressOf xContactAttachmentTypeUserDataGrid_InitializeRow
            Me.userControlDataGridxContactAttachmentType.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xContactAttachmentTypeUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxContactAttachmentType})
            Me.Name = "xContactAttachmentTypeUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xContactAttachmentTypeUserDataGrid_Load
            CType(Me.userControlDataGridxContactAttachmentType, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
