Namespace SmartParts
    Partial Class vwReportCheckOutCompanyUserDataGrid
        Inherits System.Windows.Forms.UserControl

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer = Nothing

        Private userControlDataGridvwReportCheckOutCompany As NetAdvantage.Controls.vwReportCheckOutCompanyDataGrid

        'UserControl overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Sub InitializeComponent()
            Me.userControlDataGridvwReportCheckOutCompany = New NetAdvantage.Controls.vwReportCheckOutCompanyDataGrid
            CType(Me.userControlDataGridvwReportCheckOutCompany, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
            Dim TransactionDate_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
            Dim TransactionDate_Appearance As Infragistics.Win.Appearance
            Dim TransactionComments_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
            Dim TransactionComments_Appearance As Infragistics.Win.Appearance
            Dim ContactID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
            Dim ContactID_Appearance As Infragistics.Win.Appearance
            Me.SuspendLayout()
            TransactionDate_Appearance = New Infragistics.Win.Appearance
            With TransactionDate_Column
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
                .Header.Caption = StringResources.vwReportCheckOutCompanyTransactionDateDescription
                .Width = 128
                .MinValue = DateTime.MinValue
                .MaxValue = DateTime.MaxValue
                .Format = "d"
                .CellAppearance = TransactionDate_Appearance
            End With
            TransactionComments_Appearance = New Infragistics.Win.Appearance
            With TransactionComments_Column
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
                .Header.Caption = StringResources.vwReportCheckOutCompanyTransactionCommentsDescription
                .Width = 296
                .Format = ""
                .CellAppearance = TransactionComments_Appearance
            End With
            ContactID_Appearance = New Infragistics.Win.Appearance
            With ContactID_Column
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                .ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
                .Header.Caption = StringResources.vwReportCheckOutCompanyContactIDDescription
                .Width = 99
                ContactID_Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                .MaskInput = "{LOC}-nnnnnnnnnnnn"
                .PromptChar = " "c
                .Format = ""
                .CellAppearance = ContactID_Appearance
            End With
            Band0.Columns.Add(TransactionDate_Column)
            TransactionDate_Column.Header.VisiblePosition = 0
            Band0.Columns.Add(TransactionComments_Column)
            TransactionComments_Column.Header.VisiblePosition = 1
            Band0.Columns.Add(ContactID_Column)
            ContactID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridvwReportCheckOutCompany
            '
            Me.userControlDataGridvwReportCheckOutCompany.Visible = True
            Me.userControlDataGridvwReportCheckOutCompany.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwReportCheckOutCompany.Name = "userControlDataGridvwReportCheckOutCompany"
            Me.userControlDataGridvwReportCheckOutCompany.Tag = "eaTransaction"
            Me.userControlDataGridvwReportCheckOutCompany.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridvwReportCheckOutCompany.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridvwReportCheckOutCompany.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwReportCheckOutCompany.FillAtStartup = False
            Me.userControlDataGridvwReportCheckOutCompany.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridvwReportCheckOutCompany.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf Me.vwReportCheckOutCompanyUserDataGrid_InitializeRow)
            Me.userControlDataGridvwReportCheckOutCompany.DisplayLayout.BandsSerializer.Add(Band0)
            '
            'vwReportCheckOutCompanyUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwReportCheckOutCompany})
            Me.Name = "vwReportCheckOutCompanyUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, New System.EventHandler(AddressOf Me.vwReportCheckOutCompanyUserDataGrid_Load)
            CType(Me.userControlDataGridvwReportCheckOutCompany, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
