Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xStatesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxStates As xStatesDataGrid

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
            Me.userControlDataGridxStates = New xStatesDataGrid
            CType(userControlDataGridxStates, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xStates", -1)
            Dim StateID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StateID")
            Dim StateName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StateName")
            Me.SuspendLayout()
            '
            'StateID_Column
            '
            Dim AppearanceForStateID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            StateID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            StateID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(StateID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xStatesStateIDDescription
            StateID_Column.Width = 100
            AppearanceForStateID.TextHAlign = Infragistics.Win.HAlign.Right
            StateID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            StateID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            StateID_Column.Format = ""
            StateID_Column.CellAppearance = AppearanceForStateID
            StateID_Column.Hidden = True
            '
            'StateName_Column
            '
            Dim AppearanceForStateName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            StateName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            StateName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(StateName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xStatesStateNameDescription
            StateName_Column.Width = 300
            StateName_Column.Format = ""
            StateName_Column.CellAppearance = AppearanceForStateName
            UltraGridBand1.Columns.Add(StateName_Column)
            StateName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(StateID_Column)
            StateID_Column.Header.VisiblePosition = 1
            '
            'userControlDataGridxStates
            '
            Me.userControlDataGridxStates.Visible = True
            Me.userControlDataGridxStates.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxStates.Name = "userControlDataGridxStates"
            Me.userControlDataGridxStates.Tag = "xStates"
            Me.userControlDataGridxStates.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxStates.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxStates.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxStates.FillAtStartup = False
            Me.userControlDataGridxStates.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxStates.InitializeRow, AddressOf xStatesUserDataGrid_InitializeRow
            Me.userControlDataGridxStates.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xStatesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxStates})
            Me.Name = "xStatesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xStatesUserDataGrid_Load
            CType(Me.userControlDataGridxStates, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
