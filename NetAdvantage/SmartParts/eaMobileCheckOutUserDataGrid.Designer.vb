Namespace SmartParts
Partial Class eaMobileCheckOutUserDataGrid
#Region "Infragistics Windows  Designer generated code"

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.userControlDataGrideaMobileCheckOut = New NetAdvantage.Controls.eaMobileCheckOutDataGrid
        CType(Me.userControlDataGrideaMobileCheckOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileCheckOut", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileCheckOutID")
        UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
        UltraGridColumn2 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileCheckOutAssetNo")
        UltraGridColumn3 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileCheckOutDueDate")
        Me.SuspendLayout()
        '
        'Appearance1
        '
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = StringResources.eaMobileCheckOutMobileCheckOutIDDescription
        UltraGridColumn4.Width = 146
        '
        'CellAppearance
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn4.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance1
        UltraGridColumn4.Hidden = True
        '
        'Appearance4
        '
        Appearance4 = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.eaMobileCheckOutContactIDDescription
        UltraGridColumn1.Width = 99
        '
        'CellAppearance
        '
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance4
        '
        'Appearance5
        '
        Appearance5 = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.eaMobileCheckOutMobileCheckOutAssetNoDescription
        UltraGridColumn2.Width = 296
        '
        'CellAppearance
        '
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance5
        '
        'Appearance6
        '
        Appearance6 = New Infragistics.Win.Appearance
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.eaMobileCheckOutMobileCheckOutDueDateDescription
        UltraGridColumn3.Width = 191
        UltraGridColumn3.MinValue = System.DateTime.MinValue
        UltraGridColumn3.MaxValue = System.DateTime.MaxValue
        UltraGridColumn3.Format = "d"
        '
        'CellAppearance
        '
        UltraGridColumn3.CellAppearance = Appearance6
        '
        'Band0
        '
        Band0.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 0
        Band0.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 1
        Band0.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 2
        Band0.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 3
        '
        'userControlDataGrideaMobileCheckOut
        '
        Me.userControlDataGrideaMobileCheckOut.Visible = True
        Me.userControlDataGrideaMobileCheckOut.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMobileCheckOut.Name = "userControlDataGrideaMobileCheckOut"
        Me.userControlDataGrideaMobileCheckOut.Tag = "eaMobileCheckOut"
        Me.userControlDataGrideaMobileCheckOut.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMobileCheckOut.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMobileCheckOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileCheckOut.FillAtStartup = False
        Me.userControlDataGrideaMobileCheckOut.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaMobileCheckOut.InitializeRow, AddressOf Me.eaMobileCheckOutUserDataGrid_InitializeRow
        Me.userControlDataGrideaMobileCheckOut.DisplayLayout.BandsSerializer.Add(Band0)
        '
        'eaMobileCheckOutUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileCheckOut})
        Me.Name = "eaMobileCheckOutUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaMobileCheckOutUserDataGrid_Load
        CType(Me.userControlDataGrideaMobileCheckOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
    Private userControlDataGrideaMobileCheckOut As NetAdvantage.Controls.eaMobileCheckOutDataGrid
End Class
End Namespace
