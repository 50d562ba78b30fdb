' Backs the depreciation form and lets the user pick or edit the asset and the depreciation class
' it refers to. The DataSet property keeps the form's data in State, and DoUpdate saves it through
' the adapter factory. Each Select function opens a selection list with the caller's fill method
' and returns the chosen row. Each Show function loads the referenced record by key into a child
' work item, opens it in Update mode and returns its root row only on OK. Every function
' terminates its child work item and reactivates this one before returning.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDepreciationController
    Inherits FormControllerBase

#Region " Properties "

    Public Property DataSet() As ZenlaRix.eaDepreciationDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaDepreciationDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaDepreciationDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

    Public ReadOnly Property eaDepreciationWorkItem() As NetAdvantage.WorkItems.eaDepreciationWorkItem
        Get
            Return CType(WorkItem, NetAdvantage.WorkItems.eaDepreciationWorkItem)
        End Get
    End Property

#End Region

#Region " Base Overrides "

    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaDepreciationDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " Navigate Methods "

	Public ReadOnly Property eaDepreciationFormDefinition() As FormDefinition
		Get
			Return eaDepreciationWorkItem.eaDepreciation
		End Get
	End Property


#End Region

#Region " NetAdvantage Methods "

	Public Function SelecteaAssetAssetID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim listWorkItem As NetAdvantage.WorkItems.eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetSelectionListWorkItem)()
		' True is passed here, where the returned row is used. The View methods in other
		' controllers pass False and discard the result.
		Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
		listWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function ShoweaAssetAssetID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim childWorkItem As NetAdvantage.WorkItems.eaAssetWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetWorkItem)()
		' The child data set must be filled before the form opens in Update mode. An "AssetID" of
		' 42 in fillByRow loads asset 42. A DBNull key makes CLng throw before any form appears.
		ZenlaRix.DataAdapterFactory.GeteaAssetDataAdapter.Fill(childWorkItem.DataSet, CLng(fillByRow("AssetID")))
	
		Dim return_row As System.Data.DataRow = Nothing

		If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
			return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
		End If

		childWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function SelecteaDepreciationClassDepreciationClassID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim listWorkItem As NetAdvantage.WorkItems.eaDepreciationClassSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassSelectionListWorkItem)()
		Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
		listWorkItem.Terminate()
		WorkItem.Activate()
		Return return_row

	End Function

	Public Function ShoweaDepreciationClassDepreciationClassID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

		Dim childWorkItem As NetAdvantage.WorkItems.eaDepreciationClassWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassWorkItem)()
		ZenlaRix.DataAdapterFactory.GeteaDepreciationClassDataAdapter.Fill(childWorkItem.DataSet, CLng(fillByRow("DepreciationClassID")))
	
		Dim return_row As System.Data.DataRow = Nothing

		' Only OK yields a row. Any other result leaves return_row as Nothing, and the caller
		' receives that.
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
