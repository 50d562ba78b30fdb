Namespace SmartParts
Partial Public Class eaMobileDisposeUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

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
    Private userControlDataGrideaMobileDispose As NetAdvantage.Controls.eaMobileDisposeDataGrid

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.userControlDataGrideaMobileDispose = New NetAdvantage.Controls.eaMobileDisposeDataGrid
        CType(Me.userControlDataGrideaMobileDispose, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMobileDispose", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileDisposeID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobileDisposeAssetNo")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonID")
        Me.SuspendLayout()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.eaMobileDisposeMobileDisposeIDDescription
        UltraGridColumn1.Width = 132
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance4
        UltraGridColumn1.Hidden = True
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn2.Header.Caption = StringResources.eaMobileDisposeMobileDisposeAssetNoDescription
        UltraGridColumn2.Width = 296
        UltraGridColumn2.Format = ""
        UltraGridColumn2.CellAppearance = Appearance3
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn3.Header.Caption = StringResources.eaMobileDisposeReasonIDDescription
        UltraGridColumn3.Width = 99
        Appearance5.TextHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn3.MaskInput = "{LOC}-nnnnnnnnnnnn"
        UltraGridColumn3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn3.Format = ""
        UltraGridColumn3.CellAppearance = Appearance5
        Band0.Columns.Add(UltraGridColumn2)
        UltraGridColumn2.Header.VisiblePosition = 0
        Band0.Columns.Add(UltraGridColumn3)
        UltraGridColumn3.Header.VisiblePosition = 1
        Band0.Columns.Add(UltraGridColumn1)
        UltraGridColumn1.Header.VisiblePosition = 2
        Me.userControlDataGrideaMobileDispose.Visible = True
        Me.userControlDataGrideaMobileDispose.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaMobileDispose.Name = "userControlDataGrideaMobileDispose"
        Me.userControlDataGrideaMobileDispose.Tag = "eaMobileDispose"
        Me.userControlDataGrideaMobileDispose.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaMobileDispose.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.userControlDataGrideaMobileDispose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGrideaMobileDispose.FillAtStartup = False
        Me.userControlDataGrideaMobileDispose.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaMobileDispose.InitializeRow, AddressOf Me.eaMobileDisposeUserDataGrid_InitializeRow
        Me.userControlDataGrideaMobileDispose.DisplayLayout.BandsSerializer.Add(Band0)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaMobileDispose})
        Me.Name = "eaMobileDisposeUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaMobileDisposeUserDataGrid_Load
        CType(Me.userControlDataGrideaMobileDispose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
