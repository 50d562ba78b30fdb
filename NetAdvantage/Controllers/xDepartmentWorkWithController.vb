' List controller for departments. Fill loads the dataset for one DepartmentID, and two commands
' open the asset and contact lists for the selected department. Each command keeps at most one
' target work item per key in the parent's collection, creating it on first use. It shows that
' work item in this work item's "main" workspace with the selected row.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
Public Class xDepartmentWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xDepartmentWorkItem, ZenlaRix.xDepartmentDataSet)

    Public KeysRow As ZenlaRix.xDepartmentDataSet.xDepartmentRow
    

#Region "Methods"

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' A "DepartmentID" of 3 fills department 3. The entry must exist and convert with CLng, so
        ' DBNull or non-numeric text throws.
        DataAdapterFactory.GetxDepartmentDataAdapter.Fill(CType(dataSet, ZenlaRix.xDepartmentDataSet), CLng(row("DepartmentID")))
    End Sub

#End Region

#Region "Links"

    <LocalCommandHandler("eaAsset")> _
    Public Sub ShoweaAsset(ByVal sender As Object, ByVal e As EventArgs)
        ' Commands are ignored until a row is selected.
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.eaAssetWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.eaAssetWorkWithWorkItem)("ZenlaRix." & "eaAssetFillByDepartmentID")
            ' Only the first click creates the work item. After that, the one found by Get is
            ' shown again.
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.eaAssetWorkWithWorkItem)("ZenlaRix." & "eaAssetFillByDepartmentID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByDepartmentID", CurrentRow)
        End If
    End Sub
    <LocalCommandHandler("xContacts")> _
    Public Sub ShowxContacts(ByVal sender As Object, ByVal e As EventArgs)
        If CurrentRow IsNot Nothing Then
            ' This key differs from the asset list's key, so the two related lists never share a
            ' work item.
            Dim wi As WorkItems.xContactsWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.xContactsWorkWithWorkItem)("ZenlaRix." & "xContactsFillByDepartmentID")
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.xContactsWorkWithWorkItem)("ZenlaRix." & "xContactsFillByDepartmentID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByDepartmentID", CurrentRow)
        End If
    End Sub

#End Region

End Class
End Namespace
