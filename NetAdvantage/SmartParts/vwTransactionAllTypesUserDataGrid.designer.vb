Namespace SmartParts
    Partial Class vwTransactionAllTypesUserDataGrid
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

        Private userControlDataGridvwTransactionAllTypes As NetAdvantage.Controls.vwTransactionAllTypesDataGrid

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private Sub InitializeComponent()
            Me.userControlDataGridvwTransactionAllTypes = New NetAdvantage.Controls.vwTransactionAllTypesDataGrid
            CType(Me.userControlDataGridvwTransactionAllTypes, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim EATransactionBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
            Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
            Dim _TransactionDateColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionLocationToID")
            Dim _TransactionLocationToIDColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionLocationFromID")
            Dim _TransactionLocationFromIDColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
            Dim _AssetIDColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserName")
            Dim _UserNameColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
            Dim _TransactionCommentsColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonDescription")
            Dim _ReasonDescriptionColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeDescription")
            Dim _TransactionTypeDescriptionColumn_CellAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.SuspendLayout()
            '
            'EATransactionBand
            '
            UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn8.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn8.Header.Caption = StringResources.vwTransactionAllTypesTransactionDateDescription
            UltraGridColumn8.Width = 128
            UltraGridColumn8.MinValue = Date.MinValue
            UltraGridColumn8.MaxValue = Date.MaxValue
            UltraGridColumn8.Format = "d"
            UltraGridColumn8.CellAppearance = _TransactionDateColumn_CellAppearance
            UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn3.Header.Caption = StringResources.vwTransactionAllTypesTransactionLocationToIDDescription
            UltraGridColumn3.Width = 173
            _TransactionLocationToIDColumn_CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn3.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn3.Format = ""
            UltraGridColumn3.CellAppearance = _TransactionLocationToIDColumn_CellAppearance
            UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn9.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn9.Header.Caption = StringResources.vwTransactionAllTypesTransactionLocationFromIDDescription
            UltraGridColumn9.Width = 207
            _TransactionLocationFromIDColumn_CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn9.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn9.Format = ""
            UltraGridColumn9.CellAppearance = _TransactionLocationFromIDColumn_CellAppearance
            UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn1.Header.Caption = StringResources.vwTransactionAllTypesAssetIDDescription
            UltraGridColumn1.Width = 99
            _AssetIDColumn_CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn1.Format = ""
            UltraGridColumn1.CellAppearance = _AssetIDColumn_CellAppearance
            UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn7.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn7.Header.Caption = StringResources.vwTransactionAllTypesUserNameDescription
            UltraGridColumn7.Width = 296
            UltraGridColumn7.Format = ""
            UltraGridColumn7.CellAppearance = _UserNameColumn_CellAppearance
            UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn5.Header.Caption = StringResources.vwTransactionAllTypesTransactionCommentsDescription
            UltraGridColumn5.Width = 296
            UltraGridColumn5.Format = ""
            UltraGridColumn5.CellAppearance = _TransactionCommentsColumn_CellAppearance
            UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn4.Header.Caption = StringResources.vwTransactionAllTypesReasonDescriptionDescription
            UltraGridColumn4.Width = 296
            UltraGridColumn4.Format = ""
            UltraGridColumn4.CellAppearance = _ReasonDescriptionColumn_CellAppearance
            UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn6.Header.Caption = StringResources.vwTransactionAllTypesTransactionTypeDescriptionDescription
            UltraGridColumn6.Width = 296
            UltraGridColumn6.Format = ""
            UltraGridColumn6.CellAppearance = _TransactionTypeDescriptionColumn_CellAppearance
            EATransactionBand.Columns.Add(UltraGridColumn8)
            UltraGridColumn8.Header.VisiblePosition = 0
            EATransactionBand.Columns.Add(UltraGridColumn3)
            UltraGridColumn3.Header.VisiblePosition = 1
            EATransactionBand.Columns.Add(UltraGridColumn9)
            UltraGridColumn9.Header.VisiblePosition = 2
            EATransactionBand.Columns.Add(UltraGridColumn1)
            UltraGridColumn1.Header.VisiblePosition = 3
            EATransactionBand.Columns.Add(UltraGridColumn7)
            UltraGridColumn7.Header.VisiblePosition = 4
            EATransactionBand.Columns.Add(UltraGridColumn5)
            UltraGridColumn5.Header.VisiblePosition = 5
            EATransactionBand.Columns.Add(UltraGridColumn4)
            UltraGridColumn4.Header.VisiblePosition = 6
            EATransactionBand.Columns.Add(UltraGridColumn6)
            UltraGridColumn6.Header.VisiblePosition = 7
            '
            'userControlDataGridvwTransactionAllTypes
            '
            Me.userControlDataGridvwTransactionAllTypes.Visible = True
            Me.userControlDataGridvwTransactionAllTypes.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwTransactionAllTypes.Name = "userControlDataGridvwTransactionAllTypes"
            Me.userControlDataGridvwTransactionAllTypes.Tag = "eaTransaction"
            Me.userControlDataGridvwTransactionAllTypes.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridvwTransactionAllTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridvwTransactionAllTypes.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwTransactionAllTypes.FillAtStartup = False
            Me.userControlDataGridvwTransactionAllTypes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGridvwTransactionAllTypes.InitializeRow, AddressOf Me.vwTransactionAllTypesUserDataGrid_InitializeRow
            Me.userControlDataGridvwTransactionAllTypes.DisplayLayout.BandsSerializer.Add(EATransactionBand)
            '
            'vwTransactionAllTypesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwTransactionAllTypes})
            Me.Name = "vwTransactionAllTypesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.vwTransactionAllTypesUserDataGrid_Load
            CType(Me.userControlDataGridvwTransactionAllTypes, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
