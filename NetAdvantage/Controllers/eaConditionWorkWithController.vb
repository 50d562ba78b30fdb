' Loads a condition by ConditionID and opens its assets or its mobile maintenance records as lists
' in the "main" workspace. Each handler acts only when a row is selected. It reuses or creates a
' work item in the parent work item under a key that names the entity and the fill method. It then
' passes the current row so the list is filtered by that condition.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaConditionWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaConditionWorkItem, ZenlaRix.eaConditionDataSet)

    Public KeysRow As ZenlaRix.eaConditionDataSet.eaConditionRow

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' CLng turns the "ConditionID" value into a Long, so an Integer 7 becomes 7L. A DBNull
        ' value raises InvalidCastException.
        ZenlaRix.DataAdapterFactory.GeteaConditionDataAdapter.Fill(dataSet, CLng(row("ConditionID")))
    End Sub

	<LocalCommandHandler("eaAsset")> _
	Public Sub ShoweaAsset(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            ' The key ends in FillByConditionID, matching the fill method passed to Show below, so
            ' this condition-filtered list keeps its own work item in the parent.
            Dim workWithItem As NetAdvantage.WorkItems.eaAssetWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByConditionID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByConditionID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByConditionID", Me.CurrentRow)

        End If
    End Sub

	<LocalCommandHandler("eaMobileMaintenance")> _
	Public Sub ShoweaMobileMaintenance(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaMobileMaintenanceWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaMobileMaintenanceWorkWithWorkItem)("ZenlaRix.eaMobileMaintenanceFillByConditionID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileMaintenanceWorkWithWorkItem)("ZenlaRix.eaMobileMaintenanceFillByConditionID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByConditionID", Me.CurrentRow)

        End If
    End Sub


End Class
End Namespace
