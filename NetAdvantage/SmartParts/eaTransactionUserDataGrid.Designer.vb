Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace SmartParts
    Partial Public Class eaTransactionUserDataGrid
        Inherits System.Windows.Forms.UserControl

        Private components As System.ComponentModel.IContainer = Nothing

        Private userControlDataGrideaTransaction As NetAdvantage.Controls.eaTransactionDataGrid

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If (disposing) Then
                If Not (Me.components Is Nothing) Then
                    Me.components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Sub InitializeComponent()
            Dim appearance74 As Infragistics.Win.Appearance
            Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance75 As Infragistics.Win.Appearance
            Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance76 As Infragistics.Win.Appearance
            Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance77 As Infragistics.Win.Appearance
            Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance78 As Infragistics.Win.Appearance
            Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance79 As Infragistics.Win.Appearance
            Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance80 As Infragistics.Win.Appearance
            Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance81 As Infragistics.Win.Appearance
            Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance82 As Infragistics.Win.Appearance
            Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance83 As Infragistics.Win.Appearance
            Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance84 As Infragistics.Win.Appearance
            Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance85 As Infragistics.Win.Appearance
            Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance86 As Infragistics.Win.Appearance
            Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim appearance87 As Infragistics.Win.Appearance
            Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim UltraGridBand14 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
            Me.userControlDataGrideaTransaction = New NetAdvantage.Controls.eaTransactionDataGrid
            CType(Me.userControlDataGrideaTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'userControlDataGrideaTransactionTransactionID
            '
            appearance74 = New Infragistics.Win.Appearance
            UltraGridColumn116 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
            UltraGridColumn116.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn116.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn116.Header.Caption = StringResources.eaTransactionTransactionIDDescription
            UltraGridColumn116.Width = 112
            appearance74.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn116.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn116.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn116.Format = ""
            UltraGridColumn116.CellAppearance = appearance74
            UltraGridColumn116.Hidden = True
            '
            'userControlDataGrideaTransactionTransactionTypeID
            '
            appearance86 = New Infragistics.Win.Appearance
            UltraGridColumn117 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeID")
            UltraGridColumn117.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn117.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn117.Header.Caption = StringResources.eaTransactionTransactionTypeIDDescription
            UltraGridColumn117.Width = 146
            appearance86.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn117.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn117.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn117.Format = ""
            UltraGridColumn117.CellAppearance = appearance86
            '
            'userControlDataGrideaTransactionTransactionDate
            '
            appearance81 = New Infragistics.Win.Appearance
            UltraGridColumn112 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
            UltraGridColumn112.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn112.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn112.Header.Caption = StringResources.eaTransactionTransactionDateDescription
            UltraGridColumn112.Width = 128
            UltraGridColumn112.MinValue = System.DateTime.MinValue
            UltraGridColumn112.MaxValue = System.DateTime.MaxValue
            UltraGridColumn112.Format = "d"
            UltraGridColumn112.CellAppearance = appearance81
            '
            'userControlDataGrideaTransactionTransactionLocationToID
            '
            appearance78 = New Infragistics.Win.Appearance
            UltraGridColumn109 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionLocationToID")
            UltraGridColumn109.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn109.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn109.Header.Caption = StringResources.eaTransactionTransactionLocationToIDDescription
            UltraGridColumn109.Width = 173
            appearance78.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn109.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn109.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn109.Format = ""
            UltraGridColumn109.CellAppearance = appearance78
            '
            'userControlDataGrideaTransactionTransactionLocationFromID
            '
            appearance77 = New Infragistics.Win.Appearance
            UltraGridColumn108 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionLocationFromID")
            UltraGridColumn108.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn108.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn108.Header.Caption = StringResources.eaTransactionTransactionLocationFromIDDescription
            UltraGridColumn108.Width = 207
            appearance77.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn108.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn108.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn108.Format = ""
            UltraGridColumn108.CellAppearance = appearance77
            '
            'userControlDataGrideaTransactionAssetID
            '
            appearance75 = New Infragistics.Win.Appearance
            UltraGridColumn105 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
            UltraGridColumn105.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn105.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn105.Header.Caption = StringResources.eaTransactionAssetIDDescription
            UltraGridColumn105.Width = 99
            appearance75.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn105.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn105.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn105.Format = ""
            UltraGridColumn105.CellAppearance = appearance75
            '
            'userControlDataGrideaTransactionUserID
            '
            Dim appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
            UltraGridColumn119.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn119.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn119.Header.Caption = StringResources.eaTransactionUserIDDescription
            UltraGridColumn119.Width = 99
            appearance88.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn119.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn119.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn119.Format = ""
            UltraGridColumn119.CellAppearance = appearance88
            '
            'userControlDataGrideaTransactionReasonID
            '
            appearance76 = New Infragistics.Win.Appearance
            UltraGridColumn106 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonID")
            UltraGridColumn106.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn106.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn106.Header.Caption = StringResources.eaTransactionReasonIDDescription
            UltraGridColumn106.Width = 99
            appearance76.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn106.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn106.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn106.Format = ""
            UltraGridColumn106.CellAppearance = appearance76
            '
            'userControlDataGrideaTransactionTransactionComments
            '
            appearance82 = New Infragistics.Win.Appearance
            UltraGridColumn113 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
            UltraGridColumn113.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn113.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn113.Header.Caption = StringResources.eaTransactionTransactionCommentsDescription
            UltraGridColumn113.Width = 296
            UltraGridColumn113.Format = ""
            UltraGridColumn113.CellAppearance = appearance82
            '
            'userControlDataGrideaTransactionTransactionPO
            '
            appearance87 = New Infragistics.Win.Appearance
            UltraGridColumn107 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionPO")
            UltraGridColumn107.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn107.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn107.Header.Caption = StringResources.eaTransactionTransactionPODescription
            UltraGridColumn107.Width = 296
            UltraGridColumn107.Format = ""
            UltraGridColumn107.CellAppearance = appearance87
            '
            'userControlDataGrideaTransactionTransactionInvoice
            '
            appearance84 = New Infragistics.Win.Appearance
            UltraGridColumn115 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionInvoice")
            UltraGridColumn115.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn115.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn115.Header.Caption = StringResources.eaTransactionTransactionInvoiceDescription
            UltraGridColumn115.Width = 296
            UltraGridColumn115.Format = ""
            UltraGridColumn115.CellAppearance = appearance84
            '
            'userControlDataGrideaTransactionTransactionAssignedTo
            '
            appearance79 = New Infragistics.Win.Appearance
            UltraGridColumn110 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionAssignedTo")
            UltraGridColumn110.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn110.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn110.Header.Caption = StringResources.eaTransactionTransactionAssignedToDescription
            UltraGridColumn110.Width = 173
            appearance79.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn110.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn110.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn110.Format = ""
            UltraGridColumn110.CellAppearance = appearance79
            '
            'userControlDataGrideaTransactionTransactionCost
            '
            appearance80 = New Infragistics.Win.Appearance
            UltraGridColumn111 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionCost")
            UltraGridColumn111.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn111.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn111.Header.Caption = StringResources.eaTransactionTransactionCostDescription
            UltraGridColumn111.Width = 126
            appearance80.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn111.MaskInput = "{LOC}-nnnnn"
            UltraGridColumn111.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn111.Format = ""
            UltraGridColumn111.CellAppearance = appearance80
            '
            'userControlDataGrideaTransactionTransactionAssignedType
            '
            appearance83 = New Infragistics.Win.Appearance
            UltraGridColumn114 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionAssignedType")
            UltraGridColumn114.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn114.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn114.Header.Caption = StringResources.eaTransactionTransactionAssignedTypeDescription
            UltraGridColumn114.Width = 296
            UltraGridColumn114.Format = ""
            UltraGridColumn114.CellAppearance = appearance83
            '
            'userControlDataGrideaTransactionContactID
            '
            appearance85 = New Infragistics.Win.Appearance
            UltraGridColumn104 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
            UltraGridColumn104.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            UltraGridColumn104.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            UltraGridColumn104.Header.Caption = StringResources.eaTransactionContactIDDescription
            UltraGridColumn104.Width = 99
            appearance85.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGridColumn104.MaskInput = "{LOC}-nnnnnnnnnnnn"
            UltraGridColumn104.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            UltraGridColumn104.Format = ""
            UltraGridColumn104.CellAppearance = appearance85
            UltraGridBand14.Columns.Add(UltraGridColumn117)
            UltraGridColumn117.Header.VisiblePosition = 0
            UltraGridBand14.Columns.Add(UltraGridColumn112)
            UltraGridColumn112.Header.VisiblePosition = 1
            UltraGridBand14.Columns.Add(UltraGridColumn109)
            UltraGridColumn109.Header.VisiblePosition = 2
            UltraGridBand14.Columns.Add(UltraGridColumn108)
            UltraGridColumn108.Header.VisiblePosition = 3
            UltraGridBand14.Columns.Add(UltraGridColumn105)
            UltraGridColumn105.Header.VisiblePosition = 4
            UltraGridBand14.Columns.Add(UltraGridColumn119)
            UltraGridColumn119.Header.VisiblePosition = 5
            UltraGridBand14.Columns.Add(UltraGridColumn106)
            UltraGridColumn106.Header.VisiblePosition = 6
            UltraGridBand14.Columns.Add(UltraGridColumn113)
            UltraGridColumn113.Header.VisiblePosition = 7
            UltraGridBand14.Columns.Add(UltraGridColumn107)
            UltraGridColumn107.Header.VisiblePosition = 8
            UltraGridBand14.Columns.Add(UltraGridColumn115)
            UltraGridColumn115.Header.VisiblePosition = 9
            UltraGridBand14.Columns.Add(UltraGridColumn110)
            UltraGridColumn110.Header.VisiblePosition = 10
            UltraGridBand14.Columns.Add(UltraGridColumn111)
            UltraGridColumn111.Header.VisiblePosition = 11
            UltraGridBand14.Columns.Add(UltraGridColumn114)
            UltraGridColumn114.Header.VisiblePosition = 12
            UltraGridBand14.Columns.Add(UltraGridColumn104)
            UltraGridColumn104.Header.VisiblePosition = 13
            UltraGridBand14.Columns.Add(UltraGridColumn116)
            UltraGridColumn116.Header.VisiblePosition = 14
            Me.userControlDataGrideaTransaction.Visible = True
            Me.userControlDataGrideaTransaction.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGrideaTransaction.Name = "userControlDataGrideaTransaction"
            Me.userControlDataGrideaTransaction.Tag = "eaTransaction"
            Me.userControlDataGrideaTransaction.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGrideaTransaction.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGrideaTransaction.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGrideaTransaction.FillAtStartup = False
            Me.userControlDataGrideaTransaction.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGrideaTransaction.InitializeRow, AddressOf Me.eaTransactionUserDataGrid_InitializeRow
            Me.userControlDataGrideaTransaction.DisplayLayout.BandsSerializer.Add(UltraGridBand14)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaTransaction})
            Me.Name = "eaTransactionUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, New System.EventHandler(AddressOf Me.eaTransactionUserDataGrid_Load)
            CType(Me.userControlDataGrideaTransaction, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
