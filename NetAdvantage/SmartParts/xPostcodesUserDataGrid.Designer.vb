Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xPostcodesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxPostcodes As xPostcodesDataGrid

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
            Me.userControlDataGridxPostcodes = New xPostcodesDataGrid
            CType(userControlDataGridxPostcodes, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xPostcodes", -1)
            Dim PostcodeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PostcodeID")
            Dim PostcodeNumber_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PostcodeNumber")
            Me.SuspendLayout()
            '
            'PostcodeID_Column
            '
            Dim AppearanceForPostcodeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PostcodeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PostcodeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PostcodeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xPostcodesPostcodeIDDescription
            PostcodeID_Column.Width = 100
            AppearanceForPostcodeID.TextHAlign = Infragistics.Win.HAlign.Right
            PostcodeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            PostcodeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            PostcodeID_Column.Format = ""
            PostcodeID_Column.CellAppearance = AppearanceForPostcodeID
            PostcodeID_Column.Hidden = True
            '
            'PostcodeNumber_Column
            '
            Dim AppearanceForPostcodeNumber As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            PostcodeNumber_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            PostcodeNumber_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(PostcodeNumber_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xPostcodesPostcodeNumberDescription
            PostcodeNumber_Column.Width = 300
            PostcodeNumber_Column.Format = ""
            PostcodeNumber_Column.CellAppearance = AppearanceForPostcodeNumber
            UltraGridBand1.Columns.Add(PostcodeNumber_Column)
            PostcodeNumber_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(PostcodeID_Column)
            PostcodeID_Column.Header.VisiblePosition = 1
            '
            'userControlDataGridxPostcodes
            '
            Me.userControlDataGridxPostcodes.Visible = True
            Me.userControlDataGridxPostcodes.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxPostcodes.Name = "userControlDataGridxPostcodes"
            Me.userControlDataGridxPostcodes.Tag = "xPostcodes"
            Me.userControlDataGridxPostcodes.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxPostcodes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxPostcodes.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxPostcodes.FillAtStartup = False
            Me.userControlDataGridxPostcodes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxPostcodes.InitializeRow, AddressOf xPostcodesUserDataGrid_InitializeRow
            Me.userControlDataGridxPostcodes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xPostcodesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxPostcodes})
            Me.Name = "xPostcodesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xPostcodesUserDataGrid_Load
            CType(Me.userControlDataGridxPostcodes, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
