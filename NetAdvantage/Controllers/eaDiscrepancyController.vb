' Backs the discrepancy form and lets the user pick or edit its location and status records. The
' DataSet property stores the form's data in State under "InstanceDataSet", and DoUpdate saves it
' through the discrepancy adapter. The Select functions show a selection list using the caller's
' fill method and return the chosen row. The Show functions load one record by key into a child
' work item, open it in Update mode and return its root row only when the form returns OK. Every
' function terminates its child and reactivates this work item before returning.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDiscrepancyController
    Inherits FormControllerBase

#Region " Properties "

    Public Property DataSet() As ZenlaRix.eaDiscrepancyDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaDiscrepancyDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaDiscrepancyDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

    Public ReadOnly Property eaDiscrepancyWorkItem() As NetAdvantage.WorkItems.eaDiscrepancyWorkItem
        Get
            Return CType(WorkItem, NetAdvantage.WorkItems.eaDiscrepancyWorkItem)
        End Get
    End Property

#End Region

#Region " Base Overrides "

    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaDiscrepancyDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " Navigate Methods "

	Public ReadOnly Property eaDiscrepancyFormDefinition() As FormDefinition
		Get
			Return eaDiscrepancyWorkItem.eaDiscrepancy
		End Get
	End Property


#End Region

#Region " NetAdvantage Methods "

	Public Function SelecteaLocationLocationID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim listWorkItem As NetAdvantage.WorkItems.eaLocationSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationSelectionListWorkItem)()
		' The row is kept in a local so Terminate and Activate run before it is returned to the
		' caller.
		Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
		listWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function ShoweaLocationLocationID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim childWorkItem As NetAdvantage.WorkItems.eaLocationWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationWorkItem)()
		' The "LocationID" in fillByRow picks the record, so 12 loads location 12. The fill comes
		' before Show so the Update form opens on existing data.
		ZenlaRix.DataAdapterFactory.GeteaLocationDataAdapter.Fill(childWorkItem.DataSet, CLng(fillByRow("LocationID")))
	
		Dim return_row As System.Data.DataRow = Nothing

		If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
			' The row is read before Terminate, so it comes from the child data set the form has
			' just edited.
			return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
		End If

		childWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function SelecteaDiscrepancyStatusDiscrepancyStatusID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim listWorkItem As NetAdvantage.WorkItems.eaDiscrepancyStatusSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDiscrepancyStatusSelectionListWorkItem)()
		Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
		listWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function ShoweaDiscrepancyStatusDiscrepancyStatusID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim childWorkItem As NetAdvantage.WorkItems.eaDiscrepancyStatusWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDiscrepancyStatusWorkItem)()
		' The same pattern applies with "DiscrepancyStatusID". If that column is missing from
		' fillByRow, the DataRow indexer throws ArgumentException.
		ZenlaRix.DataAdapterFactory.GeteaDiscrepancyStatusDataAdapter.Fill(childWorkItem.DataSet, CLng(fillByRow("DiscrepancyStatusID")))
	
		Dim return_row As System.Data.DataRow = Nothing

		If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
			return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
		End If

		childWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function


#End Region


End Class
End Namespace
