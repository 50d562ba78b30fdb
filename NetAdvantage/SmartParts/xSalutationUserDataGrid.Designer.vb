Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xSalutationUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxSalutation As xSalutationDataGrid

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
            Me.userControlDataGridxSalutation = New xSalutationDataGrid
            CType(userControlDataGridxSalutation, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xSalutation", -1)
            Dim SalutationID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalutationID")
            Dim SalutationName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalutationName")
            Me.SuspendLayout()
            '
            'SalutationID_Column
            '
            Dim AppearanceForSalutationID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            SalutationID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            SalutationID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(SalutationID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xSalutationSalutationIDDescription
            SalutationID_Column.Width = 100
            AppearanceForSalutationID.TextHAlign = Infragistics.Win.HAlign.Right
            SalutationID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            SalutationID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            SalutationID_Column.Format = ""
            SalutationID_Column.CellAppearance = AppearanceForSalutationID
            SalutationID_Column.Hidden = True
            '
            'SalutationName_Column
            '
            Dim AppearanceForSalutationName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            SalutationName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            SalutationName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(SalutationName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xSalutationSalutationNameDescription
            SalutationName_Column.Width = 300
            SalutationName_Column.Format = ""
            SalutationName_Column.CellAppearance = AppearanceForSalutationName
            UltraGridBand1.Columns.Add(SalutationName_Column)
            SalutationName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(SalutationID_Column)
            SalutationID_Column.Header.VisiblePosition = 1
            '
            'userControlDataGridxSalutation
            '
            Me.userControlDataGridxSalutation.Visible = True
            Me.userControlDataGridxSalutation.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxSalutation.Name = "userControlDataGridxSalutation"
            Me.userControlDataGridxSalutation.Tag = "xSalutation"
            Me.userControlDataGridxSalutation.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxSalutation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxSalutation.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxSalutation.FillAtStartup = False
            Me.userControlDataGridxSalutation.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxSalutation.InitializeRow, AddressOf xSalutationUserDataGrid_InitializeRow
            Me.userControlDataGridxSalutation.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xSalutationUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxSalutation})
            Me.Name = "xSalutationUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xSalutationUserDataGrid_Load
            CType(Me.userControlDataGridxSalutation, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
