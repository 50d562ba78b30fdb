Namespace SmartParts

	Partial Public Class eaDepreciationUserDataGrid
		Inherits System.Windows.Forms.UserControl

		' Required by the Windows Form Designer
		Private components As System.ComponentModel.IContainer = Nothing
		Private userControlDataGrideaDepreciation As NetAdvantage.Controls.eaDepreciationDataGrid

    ''' <summary>
    ''' Dispose de usercontrol 
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
        If components IsNot Nothing Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' inicializacion de componentes
    ''' </summary>
    Private Sub InitializeComponent()

      Me.userControlDataGrideaDepreciation = New NetAdvantage.Controls.eaDepreciationDataGrid
      CType(Me.userControlDataGrideaDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()

      ' 
      ' Infragistics.Win.UltraWinGrid.UltraGridBand
      '
      Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaDepreciation", -1)

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationID
      '
      Dim avColumn1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationID")
      DepreciationID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationID.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationIDDescription
      DepreciationID.Width = 119
      avColumn1.TextHAlign = Infragistics.Win.HAlign.Right
      DepreciationID.MaskInput = "{LOC}-nnnnnnnnnnnn"
      DepreciationID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
      DepreciationID.Format = ""
      DepreciationID.CellAppearance = avColumn1
      DepreciationID.Hidden = True

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationPurchaseOrder
      '
      Dim avColumn2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationPurchaseOrder As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationPurchaseOrder")
      DepreciationPurchaseOrder.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationPurchaseOrder.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationPurchaseOrder.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationPurchaseOrderDescription
      DepreciationPurchaseOrder.Width = 296
      DepreciationPurchaseOrder.Format = ""
      DepreciationPurchaseOrder.CellAppearance = avColumn2

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationBeginDate
      '
      Dim avColumn3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationBeginDate As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationBeginDate")
      DepreciationBeginDate.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationBeginDate.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationBeginDate.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationBeginDateDescription
      DepreciationBeginDate.Width = 177
      DepreciationBeginDate.MinValue = CType(Date.MinValue, Date)
      DepreciationBeginDate.MaxValue = CType(Date.MaxValue, Date)
      DepreciationBeginDate.Format = "d"
      DepreciationBeginDate.CellAppearance = avColumn3

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationPurchaseDate
      '
      Dim avColumn4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationPurchaseDate As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationPurchaseDate")
      DepreciationPurchaseDate.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationPurchaseDate.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationPurchaseDate.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationPurchaseDateDescription
      DepreciationPurchaseDate.Width = 198
      DepreciationPurchaseDate.MinValue = CType(Date.MinValue, Date)
      DepreciationPurchaseDate.MaxValue = CType(Date.MaxValue, Date)
      DepreciationPurchaseDate.Format = "d"
      DepreciationPurchaseDate.CellAppearance = avColumn4

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationLastDepreciationDate
      '
      Dim avColumn5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationLastDepreciationDate As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationLastDepreciationDate")
      DepreciationLastDepreciationDate.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationLastDepreciationDate.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationLastDepreciationDate.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationLastDepreciationDateDescription
      DepreciationLastDepreciationDate.Width = 261
      DepreciationLastDepreciationDate.MinValue = CType(Date.MinValue, Date)
      DepreciationLastDepreciationDate.MaxValue = CType(Date.MaxValue, Date)
      DepreciationLastDepreciationDate.Format = "d"
      DepreciationLastDepreciationDate.CellAppearance = avColumn5

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationPurchaseCost
      '
      Dim avColumn6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationPurchaseCost As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationPurchaseCost")
      DepreciationPurchaseCost.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationPurchaseCost.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationPurchaseCost.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationPurchaseCostDescription
      DepreciationPurchaseCost.Width = 193
      avColumn6.TextHAlign = Infragistics.Win.HAlign.Right
      DepreciationPurchaseCost.MaskInput = "{LOC}-nnnnn"
      DepreciationPurchaseCost.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
      DepreciationPurchaseCost.Format = ""
      DepreciationPurchaseCost.CellAppearance = avColumn6

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationSalvageValue
      '
      Dim avColumn7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationSalvageValue As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationSalvageValue")
      DepreciationSalvageValue.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationSalvageValue.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationSalvageValue.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationSalvageValueDescription
      DepreciationSalvageValue.Width = 193
      avColumn7.TextHAlign = Infragistics.Win.HAlign.Right
      DepreciationSalvageValue.MaskInput = "{LOC}-nnnnn"
      DepreciationSalvageValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
      DepreciationSalvageValue.Format = ""
      DepreciationSalvageValue.CellAppearance = avColumn7

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn AssetID
      '
      Dim avColumn8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim AssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
      AssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      AssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      AssetID.Header.Caption = NetAdvantage.StringResources.eaDepreciationAssetIDDescription
      AssetID.Width = 99
      avColumn8.TextHAlign = Infragistics.Win.HAlign.Right
      AssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
      AssetID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
      AssetID.Format = ""
      AssetID.CellAppearance = avColumn8

      '
      ' Infragistics.Win.UltraWinGrid.UltraGridColumn DepreciationClassID
      '
      Dim avColumn9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim DepreciationClassID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassID")
      DepreciationClassID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      DepreciationClassID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
      DepreciationClassID.Header.Caption = NetAdvantage.StringResources.eaDepreciationDepreciationClassIDDescription
      DepreciationClassID.Width = 159
      avColumn9.TextHAlign = Infragistics.Win.HAlign.Right
      DepreciationClassID.MaskInput = "{LOC}-nnnnnnnnnnnn"
      DepreciationClassID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
      DepreciationClassID.Format = ""
      DepreciationClassID.CellAppearance = avColumn9
      ' 
      ' Infragistics.Win.UltraWinGrid.UltraGridColumns
      '
      Band0.Columns.Add(DepreciationPurchaseOrder)
      DepreciationPurchaseOrder.Header.VisiblePosition = 0
      Band0.Columns.Add(DepreciationBeginDate)
      DepreciationBeginDate.Header.VisiblePosition = 1
      Band0.Columns.Add(DepreciationPurchaseDate)
      DepreciationPurchaseDate.Header.VisiblePosition = 2
      Band0.Columns.Add(DepreciationLastDepreciationDate)
      DepreciationLastDepreciationDate.Header.VisiblePosition = 3
      Band0.Columns.Add(DepreciationPurchaseCost)
      DepreciationPurchaseCost.Header.VisiblePosition = 4
      Band0.Columns.Add(DepreciationSalvageValue)
      DepreciationSalvageValue.Header.VisiblePosition = 5
      Band0.Columns.Add(AssetID)
      AssetID.Header.VisiblePosition = 6
      Band0.Columns.Add(DepreciationClassID)
      DepreciationClassID.Header.VisiblePosition = 7
      Band0.Columns.Add(DepreciationID)
      DepreciationID.Header.VisiblePosition = 8
      '
      'userControlDataGrideaDepreciation
      '
      Me.userControlDataGrideaDepreciation.Visible = True
      Me.userControlDataGrideaDepreciation.Location = New System.Drawing.Point(0, 0)
      Me.userControlDataGrideaDepreciation.Name = "userControlDataGrideaDepreciation"
      Me.userControlDataGrideaDepreciation.Tag = "eaDepreciation"
      Me.userControlDataGrideaDepreciation.Size = New System.Drawing.Size(512, 324)
      Me.userControlDataGrideaDepreciation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
      Me.userControlDataGrideaDepreciation.Dock = System.Windows.Forms.DockStyle.Fill
      Me.userControlDataGrideaDepreciation.FillAtStartup = False
      Me.userControlDataGrideaDepreciation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
      '
      'eaDepreciationUserDataGrid
      '
      Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaDepreciation})
      Me.Name = "eaDepreciationUserDataGrid"
      Me.Size = New System.Drawing.Size(512, 324)
      AddHandler Me.Load, AddressOf Me.eaDepreciationUserDataGrid_Load
      AddHandler Me.userControlDataGrideaDepreciation.InitializeRow, AddressOf Me.eaDepreciationUserDataGrid_InitializeRow
      Me.userControlDataGrideaDepreciation.DisplayLayout.BandsSerializer.Add(Band0)
      CType(Me.userControlDataGrideaDepreciation, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
    End Sub

  End Class

End Namespace
