' Two controllers back the user screens. The form controller keeps its dataset in State under
' "InstanceDataSet" and saves it through the users adapter. It opens privilege pickers and editors
' that hand a row back to the caller, plus transaction and error-log windows seeded from a user
' row. The work-with controller loads a user by "UserID" and wires two commands. Each command
' shows a list filtered by the selected user in the "main" workspace.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI

Namespace Controllers

	Public Class xUsersController
		Inherits Deklarit.Practices.CompositeUI.Controllers.FormControllerBase

		''' <summary>
		''' Shared through State. The getter throws InvalidCastException if the entry holds another
		''' type.
		''' </summary>
		Public Property DataSet() As ZenlaRix.xUsersDataSet
			Get
				Return CType(Me.State("InstanceDataSet"), ZenlaRix.xUsersDataSet)
			End Get
			Set(ByVal Value As ZenlaRix.xUsersDataSet)
				Me.State("InstanceDataSet") = Value
			End Set
		End Property

		Public ReadOnly Property xUsersWorkItem() As NetAdvantage.WorkItems.xUsersWorkItem
			Get
				Return CType(Me.WorkItem, NetAdvantage.WorkItems.xUsersWorkItem)
			End Get
		End Property

		''' <summary>
		''' Saves through the users adapter whatever dataset was stored in State.
		''' </summary>
		Public Overrides Sub DoUpdate()
			ZenlaRix.DataAdapterFactory.GetxUsersDataAdapter().Update(Me.DataSet)
		End Sub

		Public ReadOnly Property xUsersFormDefinition() As FormDefinition
			Get
				Return Me.xUsersWorkItem.xUsers
			End Get
		End Property

		''' <summary>
		''' Unlike the View methods, ShowModal is called with True here and its row is returned to
		''' the caller. fillMethod names the fill used for the list. The picker is terminated and
		''' this work item reactivated before returning.
		''' </summary>
		Public Function SelectxPrivilegesPrivilegeID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow
			Dim wi As NetAdvantage.WorkItems.xPrivilegesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xPrivilegesSelectionListWorkItem)()
			Dim row As DataRow = wi.ShowModal(True, fillMethod, fillByRow)
			wi.Terminate()
			Me.WorkItem.Activate()
			Return row
		End Function

		''' <summary>
		''' Loads the privilege whose "PrivilegeID" is in fillByRow and opens it for editing. For
		''' example, if fillByRow holds PrivilegeID 7, the adapter fills privilege 7; on OK the
		''' caller gets row 0 of the root table, that privilege. Any other dialog result returns
		''' Nothing.
		''' </summary>
		Public Function ShowxPrivilegesPrivilegeID(ByVal fillByRow As DataRow) As DataRow
			Dim wi As NetAdvantage.WorkItems.xPrivilegesWorkItem = Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xPrivilegesWorkItem)()
			ZenlaRix.DataAdapterFactory.GetxPrivilegesDataAdapter().Fill(wi.DataSet, CType(fillByRow("PrivilegeID"), Long))
			Dim row As DataRow = Nothing
			If wi.RootForm.Show(DeklaritMode.Edit, fillByRow, False) = DialogResult.OK Then
				row = Deklarit.Practices.CompositeUI.DataSetUtil.GetRootTable(wi.DataSet).Rows(0)
			End If
			' Terminate and Activate run for both outcomes, after the row has been taken from the
			' dataset.
			wi.Terminate()
			Me.WorkItem.Activate()
			Return row
		End Function

		''' <summary>
		''' Opens a transaction form in Add mode seeded from the user row, then terminates the child
		''' and reactivates this work item.
		''' </summary>
		Public Sub NeweaTransaction(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkItem)()
				.RootForm.Show(DeklaritMode.Add, row, False)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

		''' <summary>
		''' Lists transactions through "FillByUserID" from row. The returned row is ignored.
		''' </summary>
		Public Sub VieweaTransaction(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem)()
				.ShowModal(False, "FillByUserID", row)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

		''' <summary>
		''' Opens an error-log form in Add mode seeded from row.
		''' </summary>
		Public Sub NewxErrorLogging(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xErrorLoggingWorkItem)()
				.RootForm.Show(DeklaritMode.Add, row, False)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

		''' <summary>
		''' Lists error-log entries through "FillByUserID".
		''' </summary>
		Public Sub ViewxErrorLogging(ByVal row As DataRow)
			With Me.WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xErrorLoggingSelectionListWorkItem)()
				.ShowModal(False, "FillByUserID", row)
				.Terminate()
			End With
			Me.WorkItem.Activate()
		End Sub

	End Class

	Public Class xUsersWorkWithController
		Inherits Deklarit.Practices.CompositeUI.Controllers.WorkWithControllerBase(Of NetAdvantage.WorkItems.xUsersWorkItem, ZenlaRix.xUsersDataSet)

		Public KeysRow As ZenlaRix.xUsersDataSet.xUsersRow

		Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of System.String, System.Object))
			' "UserID" must exist and convert to Long, or the call throws.
			ZenlaRix.DataAdapterFactory.GetxUsersDataAdapter().Fill(CType(dataSet, ZenlaRix.xUsersDataSet), CType(row("UserID"), Long))
		End Sub

		''' <summary>
		''' Skipped without a current row. The item stored under
		''' "ZenlaRix.eaTransactionFillByUserID" in the parent is reused, or created on first use.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("eaTransaction")> _
		Public Sub ShoweaTransaction(ByVal sender As Object, ByVal e As EventArgs)
			If Not Me.CurrentRow Is Nothing Then
				Dim wi As NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByUserID")
				If wi Is Nothing Then
					wi = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByUserID")
				End If
				wi.Show(Me.WorkItem.Workspaces("main"), "FillByUserID", Me.CurrentRow)
			End If
		End Sub

		''' <summary>
		''' Same lookup-or-create pattern, keyed "ZenlaRix.xErrorLoggingFillByUserID". The current
		''' user's rows are shown in the "main" workspace.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("xErrorLogging")> _
		Public Sub ShowxErrorLogging(ByVal sender As Object, ByVal e As EventArgs)
			If Not Me.CurrentRow Is Nothing Then
				Dim wi As NetAdvantage.WorkItems.xErrorLoggingWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.xErrorLoggingWorkWithWorkItem)("ZenlaRix.xErrorLoggingFillByUserID")
				If wi Is Nothing Then
					wi = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.xErrorLoggingWorkWithWorkItem)("ZenlaRix.xErrorLoggingFillByUserID")
				End If
				wi.Show(Me.WorkItem.Workspaces("main"), "FillByUserID", Me.CurrentRow)
			End If
		End Sub
	End Class

End Namespace
