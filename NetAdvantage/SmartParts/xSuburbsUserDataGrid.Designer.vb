Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xSuburbsUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxSuburbs As xSuburbsDataGrid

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
            Me.userControlDataGridxSuburbs = New xSuburbsDataGrid
            CType(userControlDataGridxSuburbs, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xSuburbs", -1)
            Dim SuburbID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuburbID")
            Dim SuburbName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuburbName")
            Me.SuspendLayout()
            '
            'SuburbID_Column
            '
            Dim AppearanceForSuburbID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            SuburbID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            SuburbID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(SuburbID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xSuburbsSuburbIDDescription
            SuburbID_Column.Width = 100
            AppearanceForSuburbID.TextHAlign = Infragistics.Win.HAlign.Right
            SuburbID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            SuburbID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            SuburbID_Column.Format = ""
            SuburbID_Column.CellAppearance = AppearanceForSuburbID
            SuburbID_Column.Hidden = True
            '
            'SuburbName_Column
            '
            Dim AppearanceForSuburbName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            SuburbName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            SuburbName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(SuburbName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xSuburbsSuburbNameDescription
            SuburbName_Column.Width = 300
            SuburbName_Column.Format = ""
            SuburbName_Column.CellAppearance = AppearanceForSuburbName
            UltraGridBand1.Columns.Add(SuburbName_Column)
            SuburbName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(SuburbID_Column)
            SuburbID_Column.Header.VisiblePosition = 1
            '
            'userControlDataGridxSuburbs
            '
            Me.userControlDataGridxSuburbs.Visible = True
            Me.userControlDataGridxSuburbs.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxSuburbs.Name = "userControlDataGridxSuburbs"
            Me.userControlDataGridxSuburbs.Tag = "xSuburbs"
            Me.userControlDataGridxSuburbs.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxSuburbs.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxSuburbs.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxSuburbs.FillAtStartup = False
            Me.userControlDataGridxSuburbs.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxSuburbs.InitializeRow, AddressOf xSuburbsUserDataGrid_InitializeRow
            Me.userControlDataGridxSuburbs.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xSuburbsUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxSuburbs})
            Me.Name = "xSuburbsUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xSuburbsUserDataGrid_Load
            CType(Me.userControlDataGridxSuburbs, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
