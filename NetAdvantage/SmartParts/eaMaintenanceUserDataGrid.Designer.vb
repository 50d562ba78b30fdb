Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Namespace SmartParts
Partial Class eaMaintenanceUserDataGrid

    Private components As System.ComponentModel.IContainer = Nothing

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private userControlDataGrideaMaintenance As Controls.eaMaintenanceDataGrid

#Region "Initialize Component"
    Private Sub InitializeComponent()
        Me.userControlDataGrideaMaintenance = New Controls.eaMaintenanceDataGrid
        DirectCast(Me.userControlDataGrideaMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.userControlDataGrideaMaintenance.Visible = True
        Me.userControlDataGrideaMaintenance.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMaintenance.Name = "userControlDataGrideaMaintenance"
        Me.userControlDataGrideaMaintenance.Tag = "eaMaintenance"
        Me.userControlDataGrideaMaintenance.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMaintenance.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMaintenance.FillAtStartup = False
        Me.userControlDataGrideaMaintenance.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaMaintenance.InitializeRow, AddressOf Me.eaMaintenanceUserDataGrid_InitializeRow

        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMaintenance", -1)
        Dim _appearance As Infragistics.Win.Appearance

        'New Column
        Dim column As UltraGridColumn = New UltraGridColumn("MaintenanceID")
        _appearance = New Infragistics.Win.Appearance
        column.CellActivation = Activation.Disabled
        column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column.Header.Caption = StringResources.eaMaintenanceMaintenanceIDDescription
        column.Width = 112
        _appearance.TextHAlign = HAlign.Right
        column.MaskInput = "{LOC}-nnnnnnnnnnnn"
        column.PromptChar = ChrW(32)
        column.Format = ""
        column.CellAppearance = _appearance
        column.Hidden = True

        'New Column
        Dim column2 As UltraGridColumn = New UltraGridColumn("MaintenanceOccursID")
        _appearance = New Infragistics.Win.Appearance
        column2.CellActivation = Activation.Disabled
        column2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column2.Header.Caption = StringResources.eaMaintenanceMaintenanceOccursIDDescription
        column2.Width = 153
        _appearance.TextHAlign = HAlign.Right
        column2.MaskInput = "{LOC}-nnnnnnnnnnnn"
        column2.PromptChar = ChrW(32)
        column2.Format = ""
        column2.CellAppearance = _appearance

        'New Column
        Dim column3 As UltraGridColumn = New UltraGridColumn("MaintenanceInstructions")
        _appearance = New Infragistics.Win.Appearance
        column3.CellActivation = Activation.Disabled
        column3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column3.Header.Caption = StringResources.eaMaintenanceMaintenanceInstructionsDescription
        column3.Width = 296
        column3.Format = ""
        column3.CellAppearance = _appearance

        'New Column
        Dim column4 As UltraGridColumn = New UltraGridColumn("MaintenanceStartDate")
        _appearance = New Infragistics.Win.Appearance
        column4.CellActivation = Activation.Disabled
        column4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column4.Header.Caption = StringResources.eaMaintenanceMaintenanceStartDateDescription
        column4.Width = 170
        column4.MinValue = System.DateTime.MinValue
        column4.MaxValue = System.DateTime.MaxValue
        column4.Format = "d"
        column4.CellAppearance = _appearance

        'New Column
        Dim column5 As UltraGridColumn = New UltraGridColumn("MaintenanceAssignedToID")
        _appearance = New Infragistics.Win.Appearance
        column5.CellActivation = Activation.Disabled
        column5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column5.Header.Caption = StringResources.eaMaintenanceMaintenanceAssignedToIDDescription
        column5.Width = 274
        _appearance.TextHAlign = HAlign.Right
        column5.MaskInput = "{LOC}-nnnnn"
        column5.PromptChar = ChrW(32)
        column5.Format = ""
        column5.CellAppearance = _appearance

        'New Column
        Dim column6 As UltraGridColumn = New UltraGridColumn("MaintenanceWarrantyEnds")
        _appearance = New Infragistics.Win.Appearance
        column6.CellActivation = Activation.Disabled
        column6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column6.Header.Caption = StringResources.eaMaintenanceMaintenanceWarrantyEndsDescription
        column6.Width = 191
        column6.MinValue = System.DateTime.MinValue
        column6.MaxValue = System.DateTime.MaxValue
        column6.Format = "d"
        column6.CellAppearance = _appearance

        'New Column
        Dim column7 As UltraGridColumn = New UltraGridColumn("MaintenanceWarrantyBegins")
        _appearance = New Infragistics.Win.Appearance
        column7.CellActivation = Activation.Disabled
        column7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column7.Header.Caption = StringResources.eaMaintenanceMaintenanceWarrantyBeginsDescription
        column7.Width = 205
        column7.MinValue = System.DateTime.MinValue
        column7.MaxValue = System.DateTime.MaxValue
        column7.Format = "d"
        column7.CellAppearance = _appearance

        'New Column
        Dim column8 As UltraGridColumn = New UltraGridColumn("MaintenanceWarrantyProvider")
        _appearance = New Infragistics.Win.Appearance
        column8.CellActivation = Activation.Disabled
        column8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column8.Header.Caption = StringResources.eaMaintenanceMaintenanceWarrantyProviderDescription
        column8.Width = 296
        column8.Format = ""
        column8.CellAppearance = _appearance

        'New Column
        Dim column9 As UltraGridColumn = New UltraGridColumn("MaintenanceIsActive")
        _appearance = New Infragistics.Win.Appearance
        column9.CellActivation = Activation.Disabled
        column9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        column9.Header.Caption = StringResources.eaMaintenanceMaintenanceIsActiveDescription
        column9.Width = 156
        column9.Format = ""
        column9.CellAppearance = _appearance

        Band0.Columns.Add(column2)
        column2.Header.VisiblePosition = 0
        Band0.Columns.Add(column3)
        column3.Header.VisiblePosition = 1
        Band0.Columns.Add(column4)
        column4.Header.VisiblePosition = 2
        Band0.Columns.Add(column5)
        column5.Header.VisiblePosition = 3
        Band0.Columns.Add(column6)
        column6.Header.VisiblePosition = 4
        Band0.Columns.Add(column7)
        column7.Header.VisiblePosition = 5
        Band0.Columns.Add(column8)
        column8.Header.VisiblePosition = 6
        Band0.Columns.Add(column9)
        column9.Header.VisiblePosition = 7
        Band0.Columns.Add(column)
        column.Header.VisiblePosition = 8

        Me.userControlDataGrideaMaintenance.DisplayLayout.BandsSerializer.Add(Band0)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMaintenance})
        Me.Name = "eaMaintenanceUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaMaintenanceUserDataGrid_Load 'AutoFill Only if desing time = false
        DirectCast(Me.userControlDataGrideaMaintenance, System.ComponentModel.ISupportInitialize).EndInit()

        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace
