Option Strict Off

Imports NetAdvantage.Controls
Imports DeKlarit.Resources

Namespace SmartParts
Partial Class sMaintenanceUserDataGrid
	Inherits System.Windows.Forms.UserControl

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
	Private components As System.ComponentModel.IContainer = Nothing

	Private userControlDataGridsMaintenance As sMaintenanceDataGrid

#Region "Inicializacion Grilla Desatachada y Sustituida por Customizacion"

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	Private Sub InitializeComponent()
		Me.userControlDataGridsMaintenance = New NetAdvantage.Controls.sMaintenanceDataGrid
		CType(Me.userControlDataGridsMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
		Dim eaMaintenanceMaintenanceOccursIDBand As New Infragistics.Win.UltraWinGrid.UltraGridBand("eaMaintenance", -1)
		Dim MaintenanceOccursID As New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceOccursID")
		Dim MaintenanceID As New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaintenanceID")
		Me.SuspendLayout()
		'
		'userControlDataGridsMaintenance
		'
		'MaintenanceOccursID
		'
		Dim a_MaintenanceOccursIDCellAppearance As New Infragistics.Win.Appearance
		MaintenanceOccursID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		MaintenanceOccursID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		MaintenanceOccursID.Header.Caption = StringResources.sMaintenanceMaintenanceOccursIDDescription
		MaintenanceOccursID.Width = 153
		a_MaintenanceOccursIDCellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
		MaintenanceOccursID.MaskInput = "{LOC}-nnnnnnnnnnnn"
		MaintenanceOccursID.PromptChar = Chr(32)
		MaintenanceOccursID.Format = ""
		MaintenanceOccursID.CellAppearance = a_MaintenanceOccursIDCellAppearance

		'
		'MaintenanceID
		'
		Dim a_MaintenanceIDCellAppearance As New Infragistics.Win.Appearance
		MaintenanceID.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
		MaintenanceID.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
		MaintenanceID.Header.Caption = StringResources.sMaintenanceMaintenanceIDDescription
		MaintenanceID.Width = 112
		a_MaintenanceIDCellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
		MaintenanceID.MaskInput = "{LOC}-nnnnnnnnnnnn"
		MaintenanceID.PromptChar = Chr(32)
		MaintenanceID.Format = ""
		MaintenanceID.CellAppearance = a_MaintenanceIDCellAppearance
		'
		eaMaintenanceMaintenanceOccursIDBand.Columns.Add(MaintenanceOccursID)
		MaintenanceOccursID.Header.VisiblePosition = 0
		eaMaintenanceMaintenanceOccursIDBand.Columns.Add(MaintenanceID)
		MaintenanceID.Header.VisiblePosition = 1
		'
		'userControlDataGridsMaintenance
		'
		Me.userControlDataGridsMaintenance.Visible = True
		Me.userControlDataGridsMaintenance.Location = New System.Drawing.Point(0, 0)
		Me.userControlDataGridsMaintenance.Name = "userControlDataGridsMaintenance"
		Me.userControlDataGridsMaintenance.Tag = "eaMaintenance"
		Me.userControlDataGridsMaintenance.Size = New System.Drawing.Size(512, 324)
		Me.userControlDataGridsMaintenance.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
		Me.userControlDataGridsMaintenance.Dock = System.Windows.Forms.DockStyle.Fill
		Me.userControlDataGridsMaintenance.FillAtStartup = False
		Me.userControlDataGridsMaintenance.DisplayLayout.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
		AddHandler userControlDataGridsMaintenance.InitializeRow, AddressOf Me.sMaintenanceUserDataGrid_InitializeRow
		Me.userControlDataGridsMaintenance.DisplayLayout.BandsSerializer.Add(eaMaintenanceMaintenanceOccursIDBand)
		'
		'sMaintenanceUserDataGrid
		'
		Me.Controls.AddRange(New System.Windows.Forms.Control() {userControlDataGridsMaintenance})
		Me.Name = "sMaintenanceUserDataGrid"
		Me.Size = New System.Drawing.Size(512, 324)
		AddHandler Load, AddressOf Me.sMaintenanceUserDataGrid_Load
		CType(Me.userControlDataGridsMaintenance, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class

End Namespace
