Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xDepartmentUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxDepartment As xDepartmentDataGrid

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
            Me.userControlDataGridxDepartment = New xDepartmentDataGrid
            CType(userControlDataGridxDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xDepartment", -1)
            Dim DepartmentID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
            Dim DepartmentName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentName")
            Dim DepartmentCode_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentCode")
            Me.SuspendLayout()
            '
            'DepartmentID_Column
            '
            Dim AppearanceForDepartmentID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DepartmentID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DepartmentID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DepartmentID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xDepartmentDepartmentIDDescription
            DepartmentID_Column.Width = 100
            AppearanceForDepartmentID.TextHAlign = Infragistics.Win.HAlign.Right
            DepartmentID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            DepartmentID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            DepartmentID_Column.Format = ""
            DepartmentID_Column.CellAppearance = AppearanceForDepartmentID
            DepartmentID_Column.Hidden = True
            '
            'DepartmentName_Column
            '
            Dim AppearanceForDepartmentName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DepartmentName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DepartmentName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DepartmentName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xDepartmentDepartmentNameDescription
            DepartmentName_Column.Width = 300
            DepartmentName_Column.Format = ""
            DepartmentName_Column.CellAppearance = AppearanceForDepartmentName
            '
            'DepartmentCode_Column
            '
            Dim AppearanceForDepartmentCode As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            DepartmentCode_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            DepartmentCode_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(DepartmentCode_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xDepartmentDepartmentCodeDescription
            DepartmentCode_Column.Width = 300
            DepartmentCode_Column.Format = ""
            DepartmentCode_Column.CellAppearance = AppearanceForDepartmentCode
            UltraGridBand1.Columns.Add(DepartmentName_Column)
            DepartmentName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(DepartmentCode_Column)
            DepartmentCode_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(DepartmentID_Column)
            DepartmentID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxDepartment
            '
            Me.userControlDataGridxDepartment.Visible = True
            Me.userControlDataGridxDepartment.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxDepartment.Name = "userControlDataGridxDepartment"
            Me.userControlDataGridxDepartment.Tag = "xDepartment"
            Me.userControlDataGridxDepartment.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxDepartment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxDepartment.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxDepartment.FillAtStartup = False
            Me.userControlDataGridxDepartment.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxDepartment.InitializeRow, AddressOf xDepartmentUserDataGrid_InitializeRow
            Me.userControlDataGridxDepartment.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xDepartmentUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxDepartment})
            Me.Name = "xDepartmentUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xDepartmentUserDataGrid_Load
            CType(Me.userControlDataGridxDepartment, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
