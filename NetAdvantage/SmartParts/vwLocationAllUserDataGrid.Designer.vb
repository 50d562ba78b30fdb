Namespace SmartParts
Partial Public Class vwLocationAllUserDataGrid
    Inherits System.Windows.Forms.UserControl

    Private userControlDataGridvwLocationAll As NetAdvantage.Controls.vwLocationAllDataGrid

#Region "Overridden Dispose"
    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
#End Region


#Region "InitializeComponent"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.userControlDataGridvwLocationAll = New NetAdvantage.Controls.vwLocationAllDataGrid()
        CType(Me.userControlDataGridvwLocationAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("eaLocation", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocationName")
        Me.SuspendLayout()
        '
        'userControlDataGridvwLocationAll
        '
        Dim Appearance1 As New Infragistics.Win.Appearance
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn1.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        UltraGridColumn1.Header.Caption = StringResources.vwLocationAllLocationNameDescription
        UltraGridColumn1.Width = 296
        UltraGridColumn1.Format = ""
        UltraGridColumn1.CellAppearance = Appearance1
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridColumn1.Header.VisiblePosition = 0
        Me.userControlDataGridvwLocationAll.Visible = True
        Me.userControlDataGridvwLocationAll.Location = New System.Drawing.Point(0, 0)
        Me.userControlDataGridvwLocationAll.Name = "userControlDataGridvwLocationAll"
        Me.userControlDataGridvwLocationAll.Tag = "eaLocation"
        Me.userControlDataGridvwLocationAll.Size = New System.Drawing.Size(512, 324)
        Me.userControlDataGridvwLocationAll.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.userControlDataGridvwLocationAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userControlDataGridvwLocationAll.FillAtStartup = False
        Me.userControlDataGridvwLocationAll.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
        Me.userControlDataGridvwLocationAll.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.userControlDataGridvwLocationAll})
        Me.Name = "vwLocationAllUserDataGrid"
        Me.Size = New System.Drawing.Size(512, 324)
        AddHandler Me.Load, AddressOf Me.vwLocationAllUserDataGrid_Load
        AddHandler Me.userControlDataGridvwLocationAll.InitializeRow, New Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(AddressOf vwLocationAllUserDataGrid_InitializeRow)
        CType(Me.userControlDataGridvwLocationAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region


End Class
End Namespace
