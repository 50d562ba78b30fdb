Namespace SmartParts
Partial Class vwReportCheckOutEmployeeUserDataGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing


    Private Sub InitializeComponent()
        Me.userControlDataGridvwReportCheckOutEmployee = New NetAdvantage.Controls.vwReportCheckOutEmployeeDataGrid
        CType(Me.userControlDataGridvwReportCheckOutEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance17 As Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetNo")
        Dim Appearance25 As Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetTypeDescription")
        Dim Appearance21 As Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance19 As Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
        UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetDueBackDate")
        UltraGridColumn4 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
        Me.SuspendLayout()
        '
        'userControlDataGridvwReportCheckOutEmployee
        '
        Appearance25 = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.vwReportCheckOutEmployeeAssetNoDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance25
        Appearance21 = New Infragistics.Win.Appearance
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.vwReportCheckOutEmployeeAssetTypeDescriptionDescription
        UltraGridColumn3.Width = 296
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance21
        Dim Appearance20 As New Infragistics.Win.Appearance
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn5.Header.Caption = StringResources.vwReportCheckOutEmployeeTransactionDateDescription
        UltraGridColumn5.Width = 128
        UltraGridColumn5.MinValue = System.DateTime.MinValue
        UltraGridColumn5.MaxValue = System.DateTime.MaxValue
        UltraGridColumn5.Format = "d"
        UltraGridColumn5.CellAppearance = Appearance20
        Appearance17 = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.vwReportCheckOutEmployeeAssetDueBackDateDescription
        UltraGridColumn1.Width = 149
        UltraGridColumn1.MinValue = System.DateTime.MinValue
        UltraGridColumn1.MaxValue = System.DateTime.MaxValue
        UltraGridColumn1.Format = "d"
        UltraGridColumn1.CellAppearance = Appearance17
        Appearance19 = New Infragistics.Win.Appearance
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = StringResources.vwReportCheckOutEmployeeTransactionCommentsDescription
        UltraGridColumn4.Width = 296
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance19
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn5)
        UltraGridColumn5.Header.VisiblePosition = 2
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 4
        Me.userControlDataGridvwReportCheckOutEmployee.Visible = True
        Me.userControlDataGridvwReportCheckOutEmployee.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwReportCheckOutEmployee.Name = "userControlDataGridvwReportCheckOutEmployee"
        Me.userControlDataGridvwReportCheckOutEmployee.Tag = "eaTransaction"
        Me.userControlDataGridvwReportCheckOutEmployee.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwReportCheckOutEmployee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwReportCheckOutEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwReportCheckOutEmployee.FillAtStartup = False
        Me.userControlDataGridvwReportCheckOutEmployee.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwReportCheckOutEmployee.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.vwReportCheckOutEmployeeUserDataGrid_InitializeRow)
        Me.userControlDataGridvwReportCheckOutEmployee.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportCheckOutEmployee})
        Me.Name = "vwReportCheckOutEmployeeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Load, New System.EventHandler(AddressOf Me.vwReportCheckOutEmployeeUserDataGrid_Load)
        CType(Me.userControlDataGridvwReportCheckOutEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private userControlDataGridvwReportCheckOutEmployee As NetAdvantage.Controls.vwReportCheckOutEmployeeDataGrid
End Class
End Namespace
