' Two controllers back the state screens and follow the same shape as the other entity
' controllers. The form controller's dataset is kept in State under "InstanceDataSet" and saved by
' DoUpdate through the states adapter. Its New and View methods open address windows seeded with a
' state row. The work-with controller loads by "StateID". Its "xAddresses" command shows the
' addresses of the selected state in the "main" workspace.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI

Namespace Controllers

	Public Class xStatesController
		Inherits Deklarit.Practices.CompositeUI.Controllers.FormControllerBase

		''' <summary>
		''' The key "InstanceDataSet" is shared through State. Whatever sets it decides which
		''' dataset DoUpdate saves.
		''' </summary>
		Public Property DataSet() As ZenlaRix.xStatesDataSet
			Get
				Return CType(Me.State("InstanceDataSet"), ZenlaRix.xStatesDataSet)
			End Get
			Set(ByVal Value As ZenlaRix.xStatesDataSet)
				Me.State("InstanceDataSet") = Value
			End Set
		End Property

		''' <summary>
		''' Throws InvalidCastException if the work item is not an xStatesWorkItem.
		''' </summary>
		Public ReadOnly Property xStatesWorkItem() As NetAdvantage.WorkItems.xStatesWorkItem
			Get
				Return CType(Me.WorkItem, NetAdvantage.WorkItems.xStatesWorkItem)
			End Get
		End Property

		''' <summary>
		''' Saves only what was put into State under "InstanceDataSet".
		''' </summary>
		Public Overrides Sub DoUpdate()
			ZenlaRix.DataAdapterFactory.GetxStatesDataAdapter().Update(Me.DataSet)
		End Sub

		Public ReadOnly Property xStatesFormDefinition() As FormDefinition
			Get
				Return Me.xStatesWorkItem.xStates
			End Get
		End Property

		''' <summary>
		''' Opens an address form in Add mode with row as its seed. The child is terminated after
		''' Show returns, and this work item is activated again.
		''' </summary>
		Public Sub NewxAddresses(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xAddressesWorkItem)()
				.RootForm.Show(DeklaritMode.Add, row, False)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

		''' <summary>
		''' The selection list is filled by "FillByStateID" using row. The selected row it may
		''' return is ignored.
		''' </summary>
		Public Sub ViewxAddresses(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xAddressesSelectionListWorkItem)()
				.ShowModal(False, "FillByStateID", row)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

	End Class

	Public Class xStatesWorkWithController
		Inherits Deklarit.Practices.CompositeUI.Controllers.WorkWithControllerBase(Of NetAdvantage.WorkItems.xStatesWorkItem, ZenlaRix.xStatesDataSet)

		Public KeysRow As ZenlaRix.xStatesDataSet.xStatesRow

		Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of System.String, System.Object))
			' "StateID" is unboxed to Long. A missing key or an incompatible value throws before
			' the adapter is reached.
			ZenlaRix.DataAdapterFactory.GetxStatesDataAdapter().Fill(CType(dataSet, ZenlaRix.xStatesDataSet), CType(row("StateID"), Long))
		End Sub

		''' <summary>
		''' Skipped when CurrentRow is Nothing. The work-with item is fetched, or created once,
		''' under the key "ZenlaRix.xAddressesFillByStateID" in the parent, so it is reused across
		''' commands.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("xAddresses")> _
		Public Sub ShowxAddresses(ByVal sender As Object, ByVal e As EventArgs)
			If Not Me.CurrentRow Is Nothing Then
				Dim wi As NetAdvantage.WorkItems.xAddressesWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillByStateID")
				If wi Is Nothing Then
					wi = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillByStateID")
				End If
				' Filters the addresses by the current state row through "FillByStateID".
				wi.Show(Me.WorkItem.Workspaces("main"), "FillByStateID", Me.CurrentRow)
			End If
		End Sub
	End Class

End Namespace
