Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xStatusUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxStatus As xStatusDataGrid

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
            Me.userControlDataGridxStatus = New xStatusDataGrid
            CType(userControlDataGridxStatus, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xStatus", -1)
            Dim StatusID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatusID")
            Dim StatusName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatusName")
            Me.SuspendLayout()
            '
            'StatusID_Column
            '
            Dim AppearanceForStatusID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            StatusID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            StatusID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(StatusID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xStatusStatusIDDescription
            StatusID_Column.Width = 100
            AppearanceForStatusID.TextHAlign = Infragistics.Win.HAlign.Right
            StatusID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            StatusID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            StatusID_Column.Format = ""
            StatusID_Column.CellAppearance = AppearanceForStatusID
            StatusID_Column.Hidden = True
            '
            'StatusName_Column
            '
            Dim AppearanceForStatusName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            StatusName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            StatusName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(StatusName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xStatusStatusNameDescription
            StatusName_Column.Width = 300
            StatusName_Column.Format = ""
            StatusName_Column.CellAppearance = AppearanceForStatusName
            UltraGridBand1.Columns.Add(StatusName_Column)
            StatusName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(StatusID_Column)
            StatusID_Column.Header.VisiblePosition = 1
            '
            'userControlDataGridxStatus
            '
            Me.userControlDataGridxStatus.Visible = True
            Me.userControlDataGridxStatus.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxStatus.Name = "userControlDataGridxStatus"
            Me.userControlDataGridxStatus.Tag = "xStatus"
            Me.userControlDataGridxStatus.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxStatus.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxStatus.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxStatus.FillAtStartup = False
            Me.userControlDataGridxStatus.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxStatus.InitializeRow, AddressOf xStatusUserDataGrid_InitializeRow
            Me.userControlDataGridxStatus.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xStatusUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxStatus})
            Me.Name = "xStatusUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xStatusUserDataGrid_Load
            CType(Me.userControlDataGridxStatus, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
