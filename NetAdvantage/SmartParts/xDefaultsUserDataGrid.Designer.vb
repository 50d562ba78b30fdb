Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xDefaultsUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxDefaults As xDefaultsDataGrid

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
            Me.userControlDataGridxDefaults = New xDefaultsDataGrid
            CType(userControlDataGridxDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xDefaults", -1)
            Dim DefaultID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultID")
            Dim DefaultKey_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultKey")
            Dim DefaultValue_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultValue")
            Me.SuspendLayout()
            '
            'DefaultID_Column
            '
            Dim AppearanceForDefaultID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DefaultID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DefaultID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DefaultID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xDefaultsDefaultIDDescription
            DefaultID_Column.Width = 100
            AppearanceForDefaultID.TextHAlign = Infragistics.Win.HAlign.Right
            DefaultID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            DefaultID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            DefaultID_Column.Format = ""
            DefaultID_Column.CellAppearance = AppearanceForDefaultID
            DefaultID_Column.Hidden = True
            '
            'DefaultKey_Column
            '
            Dim AppearanceForDefaultKey As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DefaultKey_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DefaultKey_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DefaultKey_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xDefaultsDefaultKeyDescription
            DefaultKey_Column.Width = 300
            DefaultKey_Column.Format = ""
            DefaultKey_Column.CellAppearance = AppearanceForDefaultKey
            '
            'DefaultValue_Column
            '
            Dim AppearanceForDefaultValue As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DefaultValue_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DefaultValue_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DefaultValue_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xDefaultsDefaultValueDescription
            DefaultValue_Column.Width = 300
            DefaultValue_Column.Format = ""
            DefaultValue_Column.CellAppearance = AppearanceForDefaultValue
            UltraGridBand1.Columns.Add(DefaultKey_Column)
            DefaultKey_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(DefaultValue_Column)
            DefaultValue_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(DefaultID_Column)
            DefaultID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxDefaults
            '
            Me.userControlDataGridxDefaults.Visible = True
            Me.userControlDataGridxDefaults.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxDefaults.Name = "userControlDataGridxDefaults"
            Me.userControlDataGridxDefaults.Tag = "xDefaults"
            Me.userControlDataGridxDefaults.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxDefaults.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxDefaults.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxDefaults.FillAtStartup = False
            Me.userControlDataGridxDefaults.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxDefaults.InitializeRow, AddressOf xDefaultsUserDataGrid_InitializeRow
            Me.userControlDataGridxDefaults.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xDefaultsUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxDefaults})
            Me.Name = "xDefaultsUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xDefaultsUserDataGrid_Load
            CType(Me.userControlDataGridxDefaults, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
