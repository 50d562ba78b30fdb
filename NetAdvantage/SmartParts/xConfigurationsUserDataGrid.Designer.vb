Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xConfigurationsUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxConfigurations As xConfigurationsDataGrid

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
            Me.userControlDataGridxConfigurations = New xConfigurationsDataGrid
            CType(userControlDataGridxConfigurations, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xConfigurations", -1)
            Dim ConfigurationKey_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConfigurationKey")
            Dim ConfigurationPC_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConfigurationPC")
            Dim ConfigurationValue_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConfigurationValue")
            Me.SuspendLayout()
            '
            'ConfigurationKey_Column
            '
            Dim AppearanceForConfigurationKey As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ConfigurationKey_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ConfigurationKey_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ConfigurationKey_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xConfigurationsConfigurationKeyDescription
            ConfigurationKey_Column.Width = 300
            ConfigurationKey_Column.Format = ""
            ConfigurationKey_Column.CellAppearance = AppearanceForConfigurationKey
            '
            'ConfigurationPC_Column
            '
            Dim AppearanceForConfigurationPC As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ConfigurationPC_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ConfigurationPC_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ConfigurationPC_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xConfigurationsConfigurationPCDescription
            ConfigurationPC_Column.Width = 300
            ConfigurationPC_Column.Format = ""
            ConfigurationPC_Column.CellAppearance = AppearanceForConfigurationPC
            '
            'ConfigurationValue_Column
            '
            Dim AppearanceForConfigurationValue As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ConfigurationValue_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ConfigurationValue_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(ConfigurationValue_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xConfigurationsConfigurationValueDescription
            ConfigurationValue_Column.Width = 300
            ConfigurationValue_Column.Format = ""
            ConfigurationValue_Column.CellAppearance = AppearanceForConfigurationValue
            UltraGridBand1.Columns.Add(ConfigurationKey_Column)
            ConfigurationKey_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(ConfigurationPC_Column)
            ConfigurationPC_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(ConfigurationValue_Column)
            ConfigurationValue_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxConfigurations
            '
            Me.userControlDataGridxConfigurations.Visible = True
            Me.userControlDataGridxConfigurations.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxConfigurations.Name = "userControlDataGridxConfigurations"
            Me.userControlDataGridxConfigurations.Tag = "xConfigurations"
            Me.userControlDataGridxConfigurations.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxConfigurations.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxConfigurations.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxConfigurations.FillAtStartup = False
            Me.userControlDataGridxConfigurations.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxConfigurations.InitializeRow, AddressOf xConfigurationsUserDataGrid_InitializeRow
            Me.userControlDataGridxConfigurations.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xConfigurationsUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxConfigurations})
            Me.Name = "xConfigurationsUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xConfigurationsUserDataGrid_Load
            CType(Me.userControlDataGridxConfigurations, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
