' Backs the depreciation class method form. It stores its data set in State under
' "InstanceDataSet", saves it through the adapter factory, and opens depreciation class screens
' for the current method. The New method shows a class form in Insert mode with the given row. The
' View method shows a list filtered by DepreciationClassMethodID. Both terminate the child work
' item and then reactivate this one.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDepreciationClassMethodController
    Inherits FormControllerBase

#Region " Properties "

    Public Property DataSet() As ZenlaRix.eaDepreciationClassMethodDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaDepreciationClassMethodDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaDepreciationClassMethodDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

    Public ReadOnly Property eaDepreciationClassMethodWorkItem() As NetAdvantage.WorkItems.eaDepreciationClassMethodWorkItem
        Get
            Return CType(WorkItem, NetAdvantage.WorkItems.eaDepreciationClassMethodWorkItem)
        End Get
    End Property

#End Region

#Region " Base Overrides "

    Public Overrides Sub DoUpdate()
        ' Persists the data set held through the DataSet property, so that property must be set
        ' before an update is requested.
        ZenlaRix.DataAdapterFactory.GeteaDepreciationClassMethodDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " Navigate Methods "

	Public ReadOnly Property eaDepreciationClassMethodFormDefinition() As FormDefinition
		Get
			Return eaDepreciationClassMethodWorkItem.eaDepreciationClassMethod
		End Get
	End Property


#End Region

#Region " NetAdvantage Methods "

	Public Sub NeweaDepreciationClass(ByVal row As System.Data.DataRow)

		Dim newWorkItem As NetAdvantage.WorkItems.eaDepreciationClassWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassWorkItem)()
		newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
		newWorkItem.Terminate()
		WorkItem.Activate()

	End Sub

	Public Sub VieweaDepreciationClass(ByVal row As System.Data.DataRow)

		Dim listWorkItem As NetAdvantage.WorkItems.eaDepreciationClassSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassSelectionListWorkItem)()
		' AddNew creates a fresh list on every call. Terminate ends it once ShowModal returns, and
		' Activate makes this work item the active one again.
		listWorkItem.ShowModal(False, "FillByDepreciationClassMethodID", row)
		listWorkItem.Terminate()
		WorkItem.Activate()

	End Sub


#End Region


End Class
End Namespace
