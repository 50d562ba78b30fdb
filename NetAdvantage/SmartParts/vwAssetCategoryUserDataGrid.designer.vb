Option Strict On
Option Explicit On 

Imports DeKlarit.Resources

Namespace SmartParts
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vwAssetCategoryUserDataGrid
    Inherits System.Windows.Forms.UserControl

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

    'User Control DataGrid associated with the form. 
    Private userControlDataGridvwAssetCategory As NetAdvantage.Controls.vwAssetCategoryDataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGridvwAssetCategory = New NetAdvantage.Controls.vwAssetCategoryDataGrid
        CType(Me.userControlDataGridvwAssetCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaAssetCategory", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryID")
        UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryDescription")
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssetCategoryIsActive")
        Me.SuspendLayout()
        '
        'userControlDataGridvwAssetCategory
        '
        Appearance5 = New Infragistics.Win.Appearance
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn4.Header.Caption = StringResources.vwAssetCategoryAssetCategoryIDDescription
        UltraGridColumn4.Width = 132
        Appearance5.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn4.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn4.Format = ""
        UltraGridColumn4.CellAppearance = Appearance5
        Appearance1 = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.vwAssetCategoryAssetCategoryDescriptionDescription
        UltraGridColumn1.Width = 296
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance1
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.vwAssetCategoryAssetCategoryIsActiveDescription
        UltraGridColumn2.Width = 184
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance2
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 2
        Me.userControlDataGridvwAssetCategory.Visible = True
        Me.userControlDataGridvwAssetCategory.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwAssetCategory.Name = "userControlDataGridvwAssetCategory"
        Me.userControlDataGridvwAssetCategory.Tag = "eaAssetCategory"
        Me.userControlDataGridvwAssetCategory.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwAssetCategory.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGridvwAssetCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwAssetCategory.FillAtStartup = False
        Me.userControlDataGridvwAssetCategory.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGridvwAssetCategory.InitializeRow, AddressOf Me.vwAssetCategoryUserDataGrid_InitializeRow
        Me.userControlDataGridvwAssetCategory.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        '
        'vwAssetCategoryUserDataGrid
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwAssetCategory})
        Me.Name = "vwAssetCategoryUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwAssetCategoryUserDataGrid_Load
        CType(Me.userControlDataGridvwAssetCategory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
