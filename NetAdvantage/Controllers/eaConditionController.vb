' Backs the condition form. It keeps the form's data set in the controller State, saves it through
' the adapter factory, and opens related asset and mobile maintenance screens. The New methods
' show a child work item's root form in Insert mode with the passed row. The View methods show a
' selection list filtered by ConditionID. Each method terminates its child and then reactivates
' this work item.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaConditionController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The getter and setter share the "InstanceDataSet" key in State. The getter casts, so any
    ''' other type stored under that key raises InvalidCastException.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaConditionDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaConditionDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaConditionDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

    Public ReadOnly Property eaConditionWorkItem() As NetAdvantage.WorkItems.eaConditionWorkItem
        Get
            Return CType(WorkItem, NetAdvantage.WorkItems.eaConditionWorkItem)
        End Get
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of the State-held data set back through the condition adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaConditionDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " Navigate Methods "

	Public ReadOnly Property eaConditionFormDefinition() As FormDefinition
		Get
			Return eaConditionWorkItem.eaCondition
		End Get
	End Property


#End Region

#Region " NetAdvantage Methods "

	Public Sub NeweaAsset(ByVal row As System.Data.DataRow)

		Dim newWorkItem As NetAdvantage.WorkItems.eaAssetWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetWorkItem)()
		newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
		newWorkItem.Terminate()
		WorkItem.Activate()

	End Sub

	Public Sub VieweaAsset(ByVal row As System.Data.DataRow)

		Dim listWorkItem As NetAdvantage.WorkItems.eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetSelectionListWorkItem)()
		' The result of ShowModal is discarded here and False is passed. The Select functions in
		' other controllers pass True and return the row they get back.
		listWorkItem.ShowModal(False, "FillByConditionID", row)
		listWorkItem.Terminate()
		WorkItem.Activate()

	End Sub

	Public Sub NeweaMobileMaintenance(ByVal row As System.Data.DataRow)

		Dim newWorkItem As NetAdvantage.WorkItems.eaMobileMaintenanceWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileMaintenanceWorkItem)()
		newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
		newWorkItem.Terminate()
		WorkItem.Activate()

	End Sub

	Public Sub VieweaMobileMaintenance(ByVal row As System.Data.DataRow)

		Dim listWorkItem As NetAdvantage.WorkItems.eaMobileMaintenanceSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileMaintenanceSelectionListWorkItem)()
		listWorkItem.ShowModal(False, "FillByConditionID", row)
		listWorkItem.Terminate()
		WorkItem.Activate()

	End Sub


#End Region


End Class
End Namespace
