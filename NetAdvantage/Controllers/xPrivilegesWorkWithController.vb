' List controller for privileges. Fill loads the dataset for one PrivilegeID from a key
' dictionary. The "xUsers" command shows the users list for the selected privilege through one
' work item kept in the parent's collection under a fixed key, created on first use.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
Public Class xPrivilegesWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xPrivilegesWorkItem, ZenlaRix.xPrivilegesDataSet)

    Public KeysRow As ZenlaRix.xPrivilegesDataSet.xPrivilegesRow
    

#Region "Methods"

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' CLng needs a numeric "PrivilegeID": 4 fills privilege 4, while DBNull or non-numeric
        ' text throws.
        DataAdapterFactory.GetxPrivilegesDataAdapter.Fill(CType(dataSet, ZenlaRix.xPrivilegesDataSet), CLng(row("PrivilegeID")))
    End Sub

#End Region

#Region "Links"

    <LocalCommandHandler("xUsers")> _
    Public Sub ShowxUsers(ByVal sender As Object, ByVal e As EventArgs)
        ' Nothing happens until a row is selected.
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.xUsersWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.xUsersWorkWithWorkItem)("ZenlaRix." & "xUsersFillByPrivilegeID")
            ' Only the first click creates the work item. Later clicks re-show the one found by
            ' Get.
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.xUsersWorkWithWorkItem)("ZenlaRix." & "xUsersFillByPrivilegeID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByPrivilegeID", CurrentRow)
        End If
    End Sub

#End Region

End Class
End Namespace
