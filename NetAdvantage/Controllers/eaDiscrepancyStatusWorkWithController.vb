' Drives the browse list for discrepancy statuses. Fill loads one record by its
' DiscrepancyStatusID. The "eaDiscrepancy" command opens, in the "main" workspace, a Discrepancy
' list filtered by the currently selected status.
Option Strict Off
Option Explicit On

Imports Deklarit.Practices.CompositeUI.Controllers
Imports System.Data
Imports ZenlaRix
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports DeKlarit.Win.Helper
Imports NetAdvantage.WorkItems


Namespace Controllers
    Public Class eaDiscrepancyStatusWorkWithController
        Inherits WorkWithControllerBase(Of eaDiscrepancyStatusWorkItem, eaDiscrepancyStatusDataSet)

        Public KeysRow As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow

        ''' <summary>
        ''' The dictionary must carry "DiscrepancyStatusID". CLng converts it, so a stored Integer 7
        ''' or String "7" both load the record with key 7.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaDiscrepancyStatusDataAdapter().Fill(CType(dataSet, eaDiscrepancyStatusDataSet), CLng(row("DiscrepancyStatusID")))
        End Sub

        ''' <summary>
        ''' Does nothing when no row is selected. The child is looked up under a fixed id in the
        ''' parent's Items first, so repeating the command reuses one list instead of adding
        ''' another. Creating it under the parent makes it a sibling of this work item, not a child.
        ''' </summary>
        <LocalCommandHandler("eaDiscrepancy")> _
        Public Sub ShoweaDiscrepancy(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentRow Is Nothing Then
                Dim workWithItem As eaDiscrepancyWorkWithWorkItem = WorkItem.Parent.Items.Get(Of eaDiscrepancyWorkWithWorkItem)("ZenlaRix.eaDiscrepancyFillByDiscrepancyStatusID")
                If workWithItem Is Nothing Then workWithItem = WorkItem.Parent.Items.AddNew(Of eaDiscrepancyWorkWithWorkItem)("ZenlaRix.eaDiscrepancyFillByDiscrepancyStatusID")
                workWithItem.Show(WorkItem.Workspaces("main"), "FillByDiscrepancyStatusID", CurrentRow)
            End If
        End Sub
    End Class
End Namespace
