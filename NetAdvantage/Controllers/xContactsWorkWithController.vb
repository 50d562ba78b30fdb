' Backs a list of contact rows. Fill loads the typed dataset for one ContactID taken from a key
' dictionary. Four command handlers open related lists for the selected contact. Each handler
' looks up a work item by a fixed string key in the parent work item's collection, creates it only
' when none is there, and shows it in this work item's "main" workspace along with the selected
' row. The handlers read CurrentRow from the base class, so they act only once a row is selected.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
Public Class xContactsWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xContactsWorkItem, ZenlaRix.xContactsDataSet)

    Public KeysRow As ZenlaRix.xContactsDataSet.xContactsRow
    

#Region "Methods"

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' The dictionary must hold a "ContactID" entry that CLng can convert: 42 or "42" both fill
        ' contact 42, 2.5 rounds to 2, and DBNull or non-numeric text throws before the adapter
        ' runs.
        DataAdapterFactory.GetxContactsDataAdapter.Fill(CType(dataSet, ZenlaRix.xContactsDataSet), CLng(row("ContactID")))
    End Sub

#End Region

#Region "Links"

    <LocalCommandHandler("eaMobileCheckOut")> _
    Public Sub ShoweaMobileCheckOut(ByVal sender As Object, ByVal e As EventArgs)
        ' With no selected row there is nothing to pass to Show, so the command does nothing.
        If CurrentRow IsNot Nothing Then
            ' The key joins a fixed prefix and the target name, so every click resolves to the
            ' same sibling work item in the parent's collection.
            Dim wi As WorkItems.eaMobileCheckOutWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.eaMobileCheckOutWorkWithWorkItem)("ZenlaRix." & "eaMobileCheckOutFillByContactID")
            ' The work item is created only on first use. Later clicks re-show the existing one
            ' instead of adding another under the same key.
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.eaMobileCheckOutWorkWithWorkItem)("ZenlaRix." & "eaMobileCheckOutFillByContactID")
            ' Hands the fill method name and the selected row to the target, which appears in this
            ' work item's "main" workspace.
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByContactID", CurrentRow)
        End If
    End Sub
    ''' <summary>
    ''' Same get-or-create-then-show steps as ShoweaMobileCheckOut, under its own key, so each
    ''' related list keeps a single instance.
    ''' </summary>
    <LocalCommandHandler("eaMobileMaintenance")> _
    Public Sub ShoweaMobileMaintenance(ByVal sender As Object, ByVal e As EventArgs)
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.eaMobileMaintenanceWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.eaMobileMaintenanceWorkWithWorkItem)("ZenlaRix." & "eaMobileMaintenanceFillByContactID")
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.eaMobileMaintenanceWorkWithWorkItem)("ZenlaRix." & "eaMobileMaintenanceFillByContactID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByContactID", CurrentRow)
        End If
    End Sub
    <LocalCommandHandler("eaTransaction")> _
    Public Sub ShoweaTransaction(ByVal sender As Object, ByVal e As EventArgs)
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.eaTransactionWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix." & "eaTransactionFillByContactID")
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix." & "eaTransactionFillByContactID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByContactID", CurrentRow)
        End If
    End Sub
    <LocalCommandHandler("xContactAttachment")> _
    Public Sub ShowxContactAttachment(ByVal sender As Object, ByVal e As EventArgs)
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.xContactAttachmentWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.xContactAttachmentWorkWithWorkItem)("ZenlaRix." & "xContactAttachmentFillByContactID")
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.xContactAttachmentWorkWithWorkItem)("ZenlaRix." & "xContactAttachmentFillByContactID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByContactID", CurrentRow)
        End If
    End Sub

#End Region

End Class
End Namespace
