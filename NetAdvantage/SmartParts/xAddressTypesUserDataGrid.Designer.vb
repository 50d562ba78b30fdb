Imports NetAdvantage.Controls

Namespace SmartParts
    Partial Class xAddressTypesUserDataGrid

#Region " Windows Form Designer generated code "

        Private userControlDataGridxAddressTypes As xAddressTypesDataGrid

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
            Me.userControlDataGridxAddressTypes = New xAddressTypesDataGrid
            CType(userControlDataGridxAddressTypes, System.ComponentModel.ISupportInitialize).BeginInit()
            Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("xAddressTypes", -1)
            Dim AddressTypeID_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeID")
            Dim AddressTypeName_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeName")
            Dim AddressTypeShow_Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddressTypeShow")
            Me.SuspendLayout()
            '
            'AddressTypeID_Column
            '
            Dim AppearanceForAddressTypeID As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressTypeID_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressTypeID_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressTypeID_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressTypesAddressTypeIDDescription
            AddressTypeID_Column.Width = 100
            AppearanceForAddressTypeID.TextHAlign = Infragistics.Win.HAlign.Right
            AddressTypeID_Column.MaskInput = "{LOC}-nnnnnnnnnnnn"
            AddressTypeID_Column.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            AddressTypeID_Column.Format = ""
            AddressTypeID_Column.CellAppearance = AppearanceForAddressTypeID
            AddressTypeID_Column.Hidden = True
            '
            'AddressTypeName_Column
            '
            Dim AppearanceForAddressTypeName As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressTypeName_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressTypeName_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressTypeName_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressTypesAddressTypeNameDescription
            AddressTypeName_Column.Width = 300
            AddressTypeName_Column.Format = ""
            AddressTypeName_Column.CellAppearance = AppearanceForAddressTypeName
            '
            'AddressTypeShow_Column
            '
            Dim AppearanceForAddressTypeShow As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            AddressTypeShow_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            AddressTypeShow_Column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
            CType(AddressTypeShow_Column.Header, Infragistics.Win.UltraWinGrid.HeaderBase).Caption = StringResources.xAddressTypesAddressTypeShowDescription
            AddressTypeShow_Column.Width = 80
            AddressTypeShow_Column.Format = ""
            AddressTypeShow_Column.CellAppearance = AppearanceForAddressTypeShow
            UltraGridBand1.Columns.Add(AddressTypeName_Column)
            AddressTypeName_Column.Header.VisiblePosition = 0
            UltraGridBand1.Columns.Add(AddressTypeShow_Column)
            AddressTypeShow_Column.Header.VisiblePosition = 1
            UltraGridBand1.Columns.Add(AddressTypeID_Column)
            AddressTypeID_Column.Header.VisiblePosition = 2
            '
            'userControlDataGridxAddressTypes
            '
            Me.userControlDataGridxAddressTypes.Visible = True
            Me.userControlDataGridxAddressTypes.Location = New System.Drawing.Point(0, 0)
            Me.userControlDataGridxAddressTypes.Name = "userControlDataGridxAddressTypes"
            Me.userControlDataGridxAddressTypes.Tag = "xAddressTypes"
            Me.userControlDataGridxAddressTypes.Size = New System.Drawing.Size(512, 324)
            Me.userControlDataGridxAddressTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            Me.userControlDataGridxAddressTypes.Dock = System.Windows.Forms.DockStyle.Fill
            Me.userControlDataGridxAddressTypes.FillAtStartup = False
            Me.userControlDataGridxAddressTypes.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            AddHandler userControlDataGridxAddressTypes.InitializeRow, AddressOf xAddressTypesUserDataGrid_InitializeRow
            Me.userControlDataGridxAddressTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
            '
            'xAddressTypesUserDataGrid
            '
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridxAddressTypes})
            Me.Name = "xAddressTypesUserDataGrid"
            Me.Size = New System.Drawing.Size(512, 324)
            AddHandler Load, AddressOf xAddressTypesUserDataGrid_Load
            CType(Me.userControlDataGridxAddressTypes, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
