Namespace SmartParts
    Partial Class vwTransactionByTypeUserDataGrid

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
        Private components As System.ComponentModel.IContainer = Nothing

        Private userControlDataGridvwTransactionByType As NetAdvantage.Controls.vwTransactionByTypeDataGrid

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private Sub InitializeComponent()
            Me.userControlDataGridvwTransactionByType = New NetAdvantage.Controls.vwTransactionByTypeDataGrid
            CType(Me.userControlDataGridvwTransactionByType, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaTransaction", -1)
            Dim ColumnTransactionID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnTransactionTypeID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionTypeID")
            Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnTransactionDate As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionDate")
            Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnTransactionLocationToID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionLocationToID")
            Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnTransactionLocationFromID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionLocationFromID")
            Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnAssetID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetID")
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnUserName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserName")
            Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim ColumnReasonID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonID")
            Dim ColumnTransactionComments As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionComments")
            Me.SuspendLayout()
            '
            'ColumnTransactionID
            '
            Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
            ColumnTransactionID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnTransactionID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnTransactionID.Header.Caption = StringResources.vwTransactionByTypeTransactionIDDescription
            ColumnTransactionID.Width = 112
            ColumnTransactionID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ColumnTransactionID.PromptChar = Microsoft.VisualBasic.ChrW(32)
            ColumnTransactionID.Format = ""
            ColumnTransactionID.CellAppearance = Appearance1
            '
            'ColumnTransactionTypeID
            '
            Appearance10.TextHAlign = Infragistics.Win.HAlign.Right
            ColumnTransactionTypeID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnTransactionTypeID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnTransactionTypeID.Header.Caption = StringResources.vwTransactionByTypeTransactionTypeIDDescription
            ColumnTransactionTypeID.Width = 146
            ColumnTransactionTypeID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ColumnTransactionTypeID.PromptChar = Microsoft.VisualBasic.ChrW(32)
            ColumnTransactionTypeID.Format = ""
            ColumnTransactionTypeID.CellAppearance = Appearance10
            '
            'ColumnTransactionDate
            '
            ColumnTransactionDate.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnTransactionDate.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnTransactionDate.Header.Caption = StringResources.vwTransactionByTypeTransactionDateDescription
            ColumnTransactionDate.Width = 128
            ColumnTransactionDate.MinValue = System.DateTime.MinValue
            ColumnTransactionDate.MaxValue = System.DateTime.MaxValue
            ColumnTransactionDate.Format = "d"
            ColumnTransactionDate.CellAppearance = Appearance19
            '
            'ColumnTransactionLocationToID
            '
            Appearance14.TextHAlign = Infragistics.Win.HAlign.Right
            ColumnTransactionLocationToID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnTransactionLocationToID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnTransactionLocationToID.Header.Caption = StringResources.vwTransactionByTypeTransactionLocationToIDDescription
            ColumnTransactionLocationToID.Width = 173
            ColumnTransactionLocationToID.MaskInput = "{LOC}-nnnnn"
            ColumnTransactionLocationToID.PromptChar = Microsoft.VisualBasic.ChrW(32)
            ColumnTransactionLocationToID.Format = ""
            ColumnTransactionLocationToID.CellAppearance = Appearance14
            '
            'ColumnTransactionLocationFromID
            '
            Appearance13.TextHAlign = Infragistics.Win.HAlign.Right
            ColumnTransactionLocationFromID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnTransactionLocationFromID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnTransactionLocationFromID.Header.Caption = StringResources.vwTransactionByTypeTransactionLocationFromIDDescription
            ColumnTransactionLocationFromID.Width = 207
            ColumnTransactionLocationFromID.MaskInput = "{LOC}-nnnnn"
            ColumnTransactionLocationFromID.PromptChar = Microsoft.VisualBasic.ChrW(32)
            ColumnTransactionLocationFromID.Format = ""
            ColumnTransactionLocationFromID.CellAppearance = Appearance13
            '
            'ColumnAssetID
            '
            Appearance5.TextHAlign = Infragistics.Win.HAlign.Right
            ColumnAssetID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnAssetID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnAssetID.Header.Caption = StringResources.vwTransactionByTypeAssetIDDescription
            ColumnAssetID.Width = 99
            ColumnAssetID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ColumnAssetID.PromptChar = Microsoft.VisualBasic.ChrW(32)
            ColumnAssetID.Format = ""
            ColumnAssetID.CellAppearance = Appearance5
            '
            'ColumnUserName
            '
            Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ColumnUserName.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnUserName.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnUserName.Header.Caption = StringResources.vwTransactionByTypeUserNameDescription
            ColumnUserName.Width = 296
            ColumnUserName.Format = ""
            ColumnUserName.CellAppearance = Appearance11
            '
            'ColumnReasonID
            '
            Appearance18.TextHAlign = Infragistics.Win.HAlign.Right
            ColumnReasonID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnReasonID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnReasonID.Header.Caption = StringResources.vwTransactionByTypeReasonIDDescription
            ColumnReasonID.Width = 99
            ColumnReasonID.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ColumnReasonID.PromptChar = Microsoft.VisualBasic.ChrW(32)
            ColumnReasonID.Format = ""
            ColumnReasonID.CellAppearance = Appearance18
            '
            'ColumnTransactionComments
            '
            Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            ColumnTransactionComments.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ColumnTransactionComments.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ColumnTransactionComments.Header.Caption = StringResources.vwTransactionByTypeTransactionCommentsDescription
            ColumnTransactionComments.Width = 296
            ColumnTransactionComments.Format = ""
            ColumnTransactionComments.CellAppearance = Appearance22
            '
            'UltraGridBand1
            '
            UltraGridBand1.Columns.Add(ColumnTransactionID)
            ColumnTransactionID.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(ColumnTransactionTypeID)
            ColumnTransactionTypeID.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(ColumnTransactionDate)
            ColumnTransactionDate.Header.VisiblePosition = 2
            UltraGridBand1.Columns.Add(ColumnTransactionLocationToID)
            ColumnTransactionLocationToID.Header.VisiblePosition = 3
            UltraGridBand1.Columns.Add(ColumnTransactionLocationFromID)
            ColumnTransactionLocationFromID.Header.VisiblePosition = 4
            UltraGridBand1.Columns.Add(ColumnAssetID)
            ColumnAssetID.Header.VisiblePosition = 5
            UltraGridBand1.Columns.Add(ColumnUserName)
            ColumnUserName.Header.VisiblePosition = 6
            UltraGridBand1.Columns.Add(ColumnReasonID)
            ColumnReasonID.Header.VisiblePosition = 7
            UltraGridBand1.Columns.Add(ColumnTransactionComments)
            ColumnTransactionComments.Header.VisiblePosition = 8
            '
            'userControlDataGridvwTransactionByType
            '
            Me.userControlDataGridvwTransactionByType.Visible = True
            Me.userControlDataGridvwTransactionByType.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridvwTransactionByType.Name = "userControlDataGridvwTransactionByType"
            Me.userControlDataGridvwTransactionByType.Tag = "eaTransaction"
            Me.userControlDataGridvwTransactionByType.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridvwTransactionByType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridvwTransactionByType.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridvwTransactionByType.FillAtStartup = False
            Me.userControlDataGridvwTransactionByType.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            '
            'vwTransactionByTypeUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwTransactionByType})
            Me.Name = "vwTransactionByTypeUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.vwTransactionByTypeUserDataGrid_Load
            AddHandler Me.userControlDataGridvwTransactionByType.InitializeRow, AddressOf Me.vwTransactionByTypeUserDataGrid_InitializeRow
            Me.userControlDataGridvwTransactionByType.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            CType(Me.userControlDataGridvwTransactionByType, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
