' Two controllers back the suburb screens. The form controller holds its dataset in State under
' "InstanceDataSet", saves it through the suburbs adapter, and opens address add and list windows
' for a suburb row. The work-with controller loads a suburb by "SuburbID". On "xAddresses" it
' shows that suburb's addresses in the "main" workspace, reusing one work-with item stored under a
' fixed key in the parent.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI

Namespace Controllers

	Public Class xSuburbsController
		Inherits Deklarit.Practices.CompositeUI.Controllers.FormControllerBase

		''' <summary>
		''' Kept in State rather than a field, so it outlives nothing beyond that State entry. A
		''' wrong type in the entry throws InvalidCastException.
		''' </summary>
		Public Property DataSet() As ZenlaRix.xSuburbsDataSet
			Get
				Return CType(Me.State("InstanceDataSet"), ZenlaRix.xSuburbsDataSet)
			End Get
			Set(ByVal Value As ZenlaRix.xSuburbsDataSet)
				Me.State("InstanceDataSet") = Value
			End Set
		End Property

		''' <summary>
		''' Throws InvalidCastException when the controller sits under a different work item type.
		''' </summary>
		Public ReadOnly Property xSuburbsWorkItem() As NetAdvantage.WorkItems.xSuburbsWorkItem
			Get
				Return CType(Me.WorkItem, NetAdvantage.WorkItems.xSuburbsWorkItem)
			End Get
		End Property

		''' <summary>
		''' DoUpdate depends on the DataSet setter having stored the dataset.
		''' </summary>
		Public Overrides Sub DoUpdate()
			ZenlaRix.DataAdapterFactory.GetxSuburbsDataAdapter().Update(Me.DataSet)
		End Sub

		Public ReadOnly Property xSuburbsFormDefinition() As FormDefinition
			Get
				Return Me.xSuburbsWorkItem.xSuburbs
			End Get
		End Property

		''' <summary>
		''' Adds an address seeded from row, then terminates the child and reactivates this work
		''' item so control returns here.
		''' </summary>
		Public Sub NewxAddresses(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xAddressesWorkItem)()
				.RootForm.Show(DeklaritMode.Add, row, False)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

		''' <summary>
		''' Lists addresses through "FillBySuburbID" with row as the filter source. Whatever
		''' ShowModal returns is dropped.
		''' </summary>
		Public Sub ViewxAddresses(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xAddressesSelectionListWorkItem)()
				.ShowModal(False, "FillBySuburbID", row)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

	End Class

	Public Class xSuburbsWorkWithController
		Inherits Deklarit.Practices.CompositeUI.Controllers.WorkWithControllerBase(Of NetAdvantage.WorkItems.xSuburbsWorkItem, ZenlaRix.xSuburbsDataSet)

		Public KeysRow As ZenlaRix.xSuburbsDataSet.xSuburbsRow

		Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of System.String, System.Object))
			' "SuburbID" must be present and convertible to Long, or the call throws before any
			' fill.
			ZenlaRix.DataAdapterFactory.GetxSuburbsDataAdapter().Fill(CType(dataSet, ZenlaRix.xSuburbsDataSet), CType(row("SuburbID"), Long))
		End Sub

		''' <summary>
		''' Does nothing without a current row. The parent's items are searched under
		''' "ZenlaRix.xAddressesFillBySuburbID" first, so a second command reuses the existing item.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("xAddresses")> _
		Public Sub ShowxAddresses(ByVal sender As Object, ByVal e As EventArgs)
			If Not Me.CurrentRow Is Nothing Then
				Dim wi As NetAdvantage.WorkItems.xAddressesWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillBySuburbID")
				If wi Is Nothing Then
					wi = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillBySuburbID")
				End If
				' Shows in the "main" workspace, filtered by the suburb in the current row.
				wi.Show(Me.WorkItem.Workspaces("main"), "FillBySuburbID", Me.CurrentRow)
			End If
		End Sub
	End Class

End Namespace
