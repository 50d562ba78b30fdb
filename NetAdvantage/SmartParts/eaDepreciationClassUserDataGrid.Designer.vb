Imports System.ComponentModel
Imports DeKlarit.Win.Helper.eaDepreciationClass
Imports NetAdvantage.Controls
Imports Deklarit.Controls.Constants
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Deklarit.Controls


Namespace SmartParts

    Partial Public Class eaDepreciationClassUserDataGrid
        Inherits System.Windows.Forms.UserControl

#Region "Component Designer generated code "

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(Disposing)
        End Sub
        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
#End Region

        Private userControlDataGrideaDepreciationClass As NetAdvantage.Controls.eaDepreciationClassDataGrid

        Private Sub InitializeComponent()
            Me.userControlDataGrideaDepreciationClass = New NetAdvantage.Controls.eaDepreciationClassDataGrid
            CType(Me.userControlDataGrideaDepreciationClass, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim eaDepreciationClassDepreciationClassID_appearance3 As Infragistics.Win.Appearance
            Dim eaDepreciationClassDepreciationClassName_appearance2 As Infragistics.Win.Appearance
            Dim eaDepreciationClassDepreciationClassMethodID_appearance5 As Infragistics.Win.Appearance
            Dim eaDepreciationClassDepreciationClassPercentage_appearance1 As Infragistics.Win.Appearance
            Dim eaDepreciationClassDepreciationClassYears_appearance4 As Infragistics.Win.Appearance
            Dim eaDepreciationClassDepreciationClassMonths_appearance6 As Infragistics.Win.Appearance
            Me.SuspendLayout()
            '
            'eaDepreciationClassDepreciationClassID_appearance3
            '
            eaDepreciationClassDepreciationClassID_appearance3 = New Infragistics.Win.Appearance
            '
            'eaDepreciationClassDepreciationClassName_appearance2
            '
            eaDepreciationClassDepreciationClassName_appearance2 = New Infragistics.Win.Appearance
            '
            'eaDepreciationClassDepreciationClassMethodID_appearance5
            '
            eaDepreciationClassDepreciationClassMethodID_appearance5 = New Infragistics.Win.Appearance
            '
            'eaDepreciationClassDepreciationClassPercentage_appearance1
            '
            eaDepreciationClassDepreciationClassPercentage_appearance1 = New Infragistics.Win.Appearance
            '
            'eaDepreciationClassDepreciationClassYears_appearance4
            '
            eaDepreciationClassDepreciationClassYears_appearance4 = New Infragistics.Win.Appearance
            '
            'eaDepreciationClassDepreciationClassMonths_appearance6
            '
            eaDepreciationClassDepreciationClassMonths_appearance6 = New Infragistics.Win.Appearance
            '
            'userControlDataGrideaDepreciationClass
            '
            Me.userControlDataGrideaDepreciationClass.DisplayLayout.InterBandSpacing = 10
            Me.userControlDataGrideaDepreciationClass.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGrideaDepreciationClass.Name = "userControlDataGrideaDepreciationClass"
            Me.userControlDataGrideaDepreciationClass.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGrideaDepreciationClass.Tag = "eaDepreciationClass"
            Me.userControlDataGrideaDepreciationClass.Visible = True
            Me.userControlDataGrideaDepreciationClass.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGrideaDepreciationClass.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGrideaDepreciationClass.FillAtStartup = False
            Me.userControlDataGrideaDepreciationClass.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler Me.userControlDataGrideaDepreciationClass.InitializeRow, AddressOf Me.eaDepreciationClassUserDataGrid_InitializeRow
            Dim ultraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaDepreciationClass", -1)
            Dim ultraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassID")
            ultraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ultraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ultraGridColumn1.Header.Caption = StringResources.eaDepreciationClassDepreciationClassIDDescription
            ultraGridColumn1.Width = 159
            eaDepreciationClassDepreciationClassID_appearance3.TextHAlign = Infragistics.Win.HAlign.Right
            ultraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ultraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ultraGridColumn1.Format = ""
            ultraGridColumn1.CellAppearance = eaDepreciationClassDepreciationClassID_appearance3
            ultraGridColumn1.Hidden = True
            Dim ultraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassName")
            ultraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ultraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ultraGridColumn2.Header.Caption = StringResources.eaDepreciationClassDepreciationClassNameDescription
            ultraGridColumn2.Width = 296
            ultraGridColumn2.Format = ""
            ultraGridColumn2.CellAppearance = eaDepreciationClassDepreciationClassName_appearance2
            Dim ultraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassMethodID")
            ultraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ultraGridColumn4.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ultraGridColumn4.Header.Caption = StringResources.eaDepreciationClassDepreciationClassMethodIDDescription
            ultraGridColumn4.Width = 207
            eaDepreciationClassDepreciationClassMethodID_appearance5.TextHAlign = Infragistics.Win.HAlign.Right
            ultraGridColumn4.MaskInput = "{LOC}-nnnnnnnnnnnn"
            ultraGridColumn4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ultraGridColumn4.Format = ""
            ultraGridColumn4.CellAppearance = eaDepreciationClassDepreciationClassMethodID_appearance5
            Dim ultraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassPercentage")
            ultraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ultraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ultraGridColumn3.Header.Caption = StringResources.eaDepreciationClassDepreciationClassPercentageDescription
            ultraGridColumn3.Width = 213
            eaDepreciationClassDepreciationClassPercentage_appearance1.TextHAlign = Infragistics.Win.HAlign.Right
            ultraGridColumn3.MaskInput = "{LOC}-nnnnn"
            ultraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ultraGridColumn3.Format = ""
            ultraGridColumn3.CellAppearance = eaDepreciationClassDepreciationClassPercentage_appearance1
            Dim ultraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassYears")
            ultraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ultraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ultraGridColumn5.Header.Caption = StringResources.eaDepreciationClassDepreciationClassYearsDescription
            ultraGridColumn5.Width = 180
            eaDepreciationClassDepreciationClassYears_appearance4.TextHAlign = Infragistics.Win.HAlign.Right
            ultraGridColumn5.MaskInput = "{LOC}-nnnnn"
            ultraGridColumn5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ultraGridColumn5.Format = ""
            ultraGridColumn5.CellAppearance = eaDepreciationClassDepreciationClassYears_appearance4
            Dim ultraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepreciationClassMonths")
            ultraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ultraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            ultraGridColumn6.Header.Caption = StringResources.eaDepreciationClassDepreciationClassMonthsDescription
            ultraGridColumn6.Width = 186
            eaDepreciationClassDepreciationClassMonths_appearance6.TextHAlign = Infragistics.Win.HAlign.Right
            ultraGridColumn6.MaskInput = "{LOC}-nnnnn"
            ultraGridColumn6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            ultraGridColumn6.Format = ""
            ultraGridColumn6.CellAppearance = eaDepreciationClassDepreciationClassMonths_appearance6
            ultraGridBand1.Columns.Add(ultraGridColumn2)
            ultraGridColumn2.Header.VisiblePosition = 0
            ultraGridBand1.Columns.Add(ultraGridColumn4)
            ultraGridColumn4.Header.VisiblePosition = 1
            ultraGridBand1.Columns.Add(ultraGridColumn3)
            ultraGridColumn3.Header.VisiblePosition = 2
            ultraGridBand1.Columns.Add(ultraGridColumn5)
            ultraGridColumn5.Header.VisiblePosition = 3
            ultraGridBand1.Columns.Add(ultraGridColumn6)
            ultraGridColumn6.Header.VisiblePosition = 4
            ultraGridBand1.Columns.Add(ultraGridColumn1)
            ultraGridColumn1.Header.VisiblePosition = 5
            Me.userControlDataGrideaDepreciationClass.DisplayLayout.BandsSerializer.Add(ultraGridBand1)
            '
            'eaDepreciationClassUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaDepreciationClass})
            Me.Name = "eaDepreciationClassUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Me.Load, AddressOf Me.eaDepreciationClassUserDataGrid_Load
            CType(Me.userControlDataGrideaDepreciationClass, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
