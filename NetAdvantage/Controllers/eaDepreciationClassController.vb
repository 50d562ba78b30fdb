' Backs the depreciation class form. It keeps the form's data set in State, saves it via the
' adapter factory, and lets the user pick, edit or create related records. The Select function
' opens a selection list and returns the chosen row. The Show function loads one method record
' into a child work item, opens it in Update mode and returns the row only on OK. New and View
' create a depreciation record or list the class's depreciation records. Every path terminates its
' child work item and then reactivates this one.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDepreciationClassController
    Inherits FormControllerBase

#Region " Properties "

    Public Property DataSet() As ZenlaRix.eaDepreciationClassDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaDepreciationClassDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaDepreciationClassDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

    Public ReadOnly Property eaDepreciationClassWorkItem() As NetAdvantage.WorkItems.eaDepreciationClassWorkItem
        Get
            Return CType(WorkItem, NetAdvantage.WorkItems.eaDepreciationClassWorkItem)
        End Get
    End Property

#End Region

#Region " Base Overrides "

    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaDepreciationClassDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " Navigate Methods "

	Public ReadOnly Property eaDepreciationClassFormDefinition() As FormDefinition
		Get
			Return eaDepreciationClassWorkItem.eaDepreciationClass
		End Get
	End Property


#End Region

#Region " NetAdvantage Methods "

	''' <summary>
	''' The caller's fill method name and filter row pass straight to the list. The result is held
	''' in a local so that Terminate and Activate run before it is returned.
	''' </summary>
	Public Function SelecteaDepreciationClassMethodDepreciationClassMethodID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim listWorkItem As NetAdvantage.WorkItems.eaDepreciationClassMethodSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassMethodSelectionListWorkItem)()
		Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
		listWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function ShoweaDepreciationClassMethodDepreciationClassMethodID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim childWorkItem As NetAdvantage.WorkItems.eaDepreciationClassMethodWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassMethodWorkItem)()
		' The child data set is filled before the form is shown, so the Update form opens on the
		' stored record. A "DepreciationClassMethodID" of 3 in fillByRow loads method 3.
		ZenlaRix.DataAdapterFactory.GeteaDepreciationClassMethodDataAdapter.Fill(childWorkItem.DataSet, CLng(fillByRow("DepreciationClassMethodID")))
	
		Dim return_row As System.Data.DataRow = Nothing

		If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
			' Rows(0) is the record loaded above, read before Terminate runs. Any result other
			' than OK returns Nothing.
			return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
		End If

		childWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Sub NeweaDepreciation(ByVal row As System.Data.DataRow)

		Dim newWorkItem As NetAdvantage.WorkItems.eaDepreciationWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationWorkItem)()
		newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
		newWorkItem.Terminate()
		WorkItem.Activate()

	End Sub

	Public Sub VieweaDepreciation(ByVal row As System.Data.DataRow)

		Dim listWorkItem As NetAdvantage.WorkItems.eaDepreciationSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationSelectionListWorkItem)()
		listWorkItem.ShowModal(False, "FillByDepreciationClassID", row)
		listWorkItem.Terminate()
		WorkItem.Activate()

	End Sub


#End Region


End Class
End Namespace
