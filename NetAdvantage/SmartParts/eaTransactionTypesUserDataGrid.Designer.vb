Namespace SmartParts
Partial Class eaTransactionTypesUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

  Private components As System.ComponentModel.IContainer = Nothing
    
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private userControlDataGrideaTransactionTypes As NetAdvantage.Controls.eaTransactionTypesDataGrid
  
    Private Sub InitializeComponent()
    Me.userControlDataGrideaTransactionTypes = New NetAdvantage.Controls.eaTransactionTypesDataGrid()
    CType(Me.userControlDataGrideaTransactionTypes, System.ComponentModel.ISupportInitialize).BeginInit()
    Dim RDTBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransactionTypes", -1)
    Dim RDTColumn_TransactionTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeID")
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_TransactionTypeDescription As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeDescription")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim RDTColumn_TransactionTypeNo As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeNo")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.SuspendLayout
    '
    'Column_TransactionTypeID
    '
    Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
    RDTColumn_TransactionTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_TransactionTypeID.CellAppearance = Appearance1
    RDTColumn_TransactionTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_TransactionTypeID.Header.Caption = StringResources.eaTransactionTypesTransactionTypeIDDescription
    RDTColumn_TransactionTypeID.Width = 99
    RDTColumn_TransactionTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
    RDTColumn_TransactionTypeID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    RDTColumn_TransactionTypeID.Format = ""
    RDTColumn_TransactionTypeID.Hidden = true
    '
    'Column_TransactionTypeDescription
    '
    Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_TransactionTypeDescription.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_TransactionTypeDescription.CellAppearance = Appearance2
    RDTColumn_TransactionTypeDescription.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_TransactionTypeDescription.Header.Caption = StringResources.eaTransactionTypesTransactionTypeDescriptionDescription
    RDTColumn_TransactionTypeDescription.Width = 296
    RDTColumn_TransactionTypeDescription.Format = ""
    '
    'Column_TransactionTypeNo
    '
    Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
    RDTColumn_TransactionTypeNo.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    RDTColumn_TransactionTypeNo.CellAppearance = Appearance3
    RDTColumn_TransactionTypeNo.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnRowActivate
    RDTColumn_TransactionTypeNo.Header.Caption = StringResources.eaTransactionTypesTransactionTypeNoDescription
    RDTColumn_TransactionTypeNo.Width = 296
    RDTColumn_TransactionTypeNo.Format = ""
    RDTBand1.Columns.Add(RDTColumn_TransactionTypeDescription)
    RDTColumn_TransactionTypeDescription.Header.VisiblePosition = 0
    RDTBand1.Columns.Add(RDTColumn_TransactionTypeNo)
    RDTColumn_TransactionTypeNo.Header.VisiblePosition = 1
    RDTBand1.Columns.Add(RDTColumn_TransactionTypeID)
    RDTColumn_TransactionTypeID.Header.VisiblePosition = 2
    Me.userControlDataGrideaTransactionTypes.Visible = true
    Me.userControlDataGrideaTransactionTypes.Location = New System.Drawing.Point(0, 0)
    Me.userControlDataGrideaTransactionTypes.Name = "userControlDataGrideaTransactionTypes"
    Me.userControlDataGrideaTransactionTypes.Tag = "eaTransactionTypes"
    Me.userControlDataGrideaTransactionTypes.Size = New System.Drawing.Size(512, 324)
    Me.userControlDataGrideaTransactionTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.userControlDataGrideaTransactionTypes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.userControlDataGrideaTransactionTypes.FillAtStartup = false
    Me.userControlDataGrideaTransactionTypes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
    '
    'userControlDataGrideaTransactionTypes
    '
    AddHandler Me.userControlDataGrideaTransactionTypes.InitializeRow, AddressOf Me.eaTransactionTypesUserDataGrid_InitializeRow
    Me.userControlDataGrideaTransactionTypes.DisplayLayout.BandsSerializer.Add(RDTBand1)
    '
    'eaTransactionTypesUserDataGrid
    '
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaTransactionTypes})
    Me.Name = "eaTransactionTypesUserDataGrid"
    Me.Size = New System.Drawing.Size(512, 324)
    AddHandler Me.Load, AddressOf eaTransactionTypesUserDataGrid_Load
    CType(Me.userControlDataGrideaTransactionTypes, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
#End Region

End Class
End Namespace
