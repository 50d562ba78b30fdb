' Two controllers back the salutation screens. The form controller keeps its dataset in the work
' item's State under "InstanceDataSet", saves it through the salutation data adapter, and opens
' contact windows for a given row. The work-with controller loads a salutation by the
' "SalutationID" key taken from a dictionary. On the "xContacts" command it shows the contacts
' list for the selected salutation in the "main" workspace.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI

Namespace Controllers

	Public Class xSalutationController
		Inherits Deklarit.Practices.CompositeUI.Controllers.FormControllerBase

		''' <summary>
		''' The dataset lives in State, not in a field, so code reading the same State key sees this
		''' dataset. The getter throws InvalidCastException if the entry holds another type.
		''' </summary>
		Public Property DataSet() As ZenlaRix.xSalutationDataSet
			Get
				Return CType(Me.State("InstanceDataSet"), ZenlaRix.xSalutationDataSet)
			End Get
			Set(ByVal Value As ZenlaRix.xSalutationDataSet)
				Me.State("InstanceDataSet") = Value
			End Set
		End Property

		''' <summary>
		''' The cast throws InvalidCastException when this controller runs under any other work item
		''' type.
		''' </summary>
		Public ReadOnly Property xSalutationWorkItem() As NetAdvantage.WorkItems.xSalutationWorkItem
			Get
				Return CType(Me.WorkItem, NetAdvantage.WorkItems.xSalutationWorkItem)
			End Get
		End Property

		''' <summary>
		''' Writes the dataset's pending changes through the salutation adapter, so the DataSet
		''' setter must have run first.
		''' </summary>
		Public Overrides Sub DoUpdate()
			ZenlaRix.DataAdapterFactory.GetxSalutationDataAdapter().Update(Me.DataSet)
		End Sub

		Public ReadOnly Property xSalutationFormDefinition() As FormDefinition
			Get
				Return Me.xSalutationWorkItem.xSalutation
			End Get
		End Property

		''' <summary>
		''' Opens a child contacts work item in Add mode, seeded with row. Once Show returns, the
		''' child is terminated and this work item is reactivated so focus comes back here.
		''' </summary>
		Public Sub NewxContacts(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xContactsWorkItem)()
				.RootForm.Show(DeklaritMode.Add, row, False)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

		''' <summary>
		''' Same pattern as NewxContacts, but opens a contacts selection list filled by
		''' "FillBySalutationID" from row. The row that ShowModal returns is discarded.
		''' </summary>
		Public Sub ViewxContacts(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xContactsSelectionListWorkItem)()
				.ShowModal(False, "FillBySalutationID", row)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

	End Class

	Public Class xSalutationWorkWithController
		Inherits Deklarit.Practices.CompositeUI.Controllers.WorkWithControllerBase(Of NetAdvantage.WorkItems.xSalutationWorkItem, ZenlaRix.xSalutationDataSet)

		Public KeysRow As ZenlaRix.xSalutationDataSet.xSalutationRow

		''' <summary>
		''' IDictionary throws KeyNotFoundException when "SalutationID" is absent. A value that
		''' cannot convert to Long throws InvalidCastException, and the dataset must be an
		''' xSalutationDataSet.
		''' </summary>
		Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of System.String, System.Object))
			ZenlaRix.DataAdapterFactory.GetxSalutationDataAdapter().Fill(CType(dataSet, ZenlaRix.xSalutationDataSet), CType(row("SalutationID"), Long))
		End Sub

		''' <summary>
		''' Does nothing when no row is selected. Otherwise it looks the work-with item up under a
		''' fixed key in the parent's items, so repeated commands reuse one instance instead of
		''' adding another.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("xContacts")> _
		Public Sub ShowxContacts(ByVal sender As Object, ByVal e As EventArgs)
			If Not Me.CurrentRow Is Nothing Then
				Dim wi As NetAdvantage.WorkItems.xContactsWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.xContactsWorkWithWorkItem)("ZenlaRix.xContactsFillBySalutationID")
				If wi Is Nothing Then
					wi = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.xContactsWorkWithWorkItem)("ZenlaRix.xContactsFillBySalutationID")
				End If
				' The current row supplies the salutation key that "FillBySalutationID" filters
				' on.
				wi.Show(Me.WorkItem.Workspaces("main"), "FillBySalutationID", Me.CurrentRow)
			End If
		End Sub
	End Class

End Namespace
