Namespace SmartParts
Partial Class eaReasonUserDataGrid
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'Can be modified using the Windows Form Designer.  
    'Do not modify using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Grid Definition"

    'Nested controls must be declared to generated code generates 
    'correctly. Therefore, do not remove following 
    'control declaration, even thought it does not 
    'appear to be used.
    Private userControlDataGrideaReason As NetAdvantage.Controls.eaReasonDataGrid

    Private Sub InitializeComponent()
        Me.userControlDataGrideaReason = New NetAdvantage.Controls.eaReasonDataGrid()
        CType(Me.userControlDataGrideaReason, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim ultraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaReason", -1)
        Dim ultraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonID")
        Dim appearance3 As Infragistics.Win.Appearance
        Dim ultraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonDescription")
        Dim ultraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonNo")
        Dim appearance4 As Infragistics.Win.Appearance
        Me.SuspendLayout()
        '
        'userControlDataGrideaReason
        '
        appearance4 = New Infragistics.Win.Appearance
        ultraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ultraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        ultraGridColumn1.Header.Caption = StringResources.eaReasonReasonIDDescription
        ultraGridColumn1.Width = 99
        appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        ultraGridColumn1.MaskInput = "{LOC}-nnnnnnnnnnnn"
        ultraGridColumn1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ultraGridColumn1.Format = ""
        ultraGridColumn1.CellAppearance = appearance4
        ultraGridColumn1.Hidden = True
        appearance3 = New Infragistics.Win.Appearance
        ultraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ultraGridColumn3.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        ultraGridColumn3.Header.Caption = StringResources.eaReasonReasonDescriptionDescription
        ultraGridColumn3.Width = 296
        ultraGridColumn3.Format = ""
        ultraGridColumn3.CellAppearance = appearance3
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        ultraGridColumn77.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        ultraGridColumn77.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        ultraGridColumn77.Header.Caption = StringResources.eaReasonReasonNoDescription
        ultraGridColumn77.Width = 78
        appearance6.TextHAlign = Infragistics.Win.HAlign.Right
        ultraGridColumn77.MaskInput = "{LOC}-nnnnn"
        ultraGridColumn77.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ultraGridColumn77.Format = ""
        ultraGridColumn77.CellAppearance = appearance6
        ultraGridBand1.Columns.Add(ultraGridColumn3)
        ultraGridColumn3.Header.VisiblePosition = 0
        ultraGridBand1.Columns.Add(ultraGridColumn77)
        ultraGridColumn77.Header.VisiblePosition = 1
        ultraGridBand1.Columns.Add(ultraGridColumn1)
        ultraGridColumn1.Header.VisiblePosition = 2
        Me.userControlDataGrideaReason.Visible = True
        Me.userControlDataGrideaReason.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGrideaReason.Name = "userControlDataGrideaReason"
        Me.userControlDataGrideaReason.Tag = "eaReason"
        Me.userControlDataGrideaReason.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGrideaReason.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.userControlDataGrideaReason.Dock = DockStyle.Fill
        Me.userControlDataGrideaReason.FillAtStartup = False
        Me.userControlDataGrideaReason.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        AddHandler Me.userControlDataGrideaReason.InitializeRow, AddressOf Me.eaReasonUserDataGrid_InitializeRow
        Me.userControlDataGrideaReason.DisplayLayout.BandsSerializer.Add(ultraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGrideaReason})
        Me.Name = "eaReasonUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.eaReasonUserDataGrid_Load
        CType(Me.userControlDataGrideaReason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
