Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xLicenseServerUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxLicenseServer As xLicenseServerDataGrid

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
            Me.userControlDataGridxLicenseServer = New xLicenseServerDataGrid
            CType(userControlDataGridxLicenseServer, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xLicenseServer", -1)
            Dim LicenseServerKey_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseServerKey")
            Dim LicenseServerValue_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseServerValue")
            Dim LicenseServerDate_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LicenseServerDate")
            Me.SuspendLayout()
            '
            'LicenseServerKey_Column
            '
            Dim AppearanceForLicenseServerKey As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            LicenseServerKey_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            LicenseServerKey_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(LicenseServerKey_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xLicenseServerLicenseServerKeyDescription
            LicenseServerKey_Column.Width = 300
            LicenseServerKey_Column.Format = ""
            LicenseServerKey_Column.CellAppearance = AppearanceForLicenseServerKey
            '
            'LicenseServerValue_Column
            '
            Dim AppearanceForLicenseServerValue As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            LicenseServerValue_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            LicenseServerValue_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(LicenseServerValue_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xLicenseServerLicenseServerValueDescription
            LicenseServerValue_Column.Width = 300
            LicenseServerValue_Column.Format = ""
            LicenseServerValue_Column.CellAppearance = AppearanceForLicenseServerValue
            '
            'LicenseServerDate_Column
            '
            Dim AppearanceForLicenseServerDate As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            LicenseServerDate_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            LicenseServerDate_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(LicenseServerDate_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xLicenseServerLicenseServerDateDescription
            LicenseServerDate_Column.Width = 100
            LicenseServerDate_Column.Format = ""
            LicenseServerDate_Column.CellAppearance = AppearanceForLicenseServerDate
            UltraGridBand1.Columns.Add(LicenseServerKey_Column)
            LicenseServerKey_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(LicenseServerValue_Column)
            LicenseServerValue_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(LicenseServerDate_Column)
            LicenseServerDate_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxLicenseServer
            '
            Me.userControlDataGridxLicenseServer.Visible = True
            Me.userControlDataGridxLicenseServer.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxLicenseServer.Name = "userControlDataGridxLicenseServer"
            Me.userControlDataGridxLicenseServer.Tag = "xLicenseServer"
            Me.userControlDataGridxLicenseServer.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxLicenseServer.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxLicenseServer.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxLicenseServer.FillAtStartup = False
            Me.userControlDataGridxLicenseServer.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxLicenseServer.InitializeRow, AddressOf xLicenseServerUserDataGrid_InitializeRow
            Me.userControlDataGridxLicenseServer.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xLicenseServerUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxLicenseServer})
            Me.Name = "xLicenseServerUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xLicenseServerUserDataGrid_Load
            CType(Me.userControlDataGridxLicenseServer, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
