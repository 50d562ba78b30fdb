' Drives the browse list for locations. Fill loads one location by LocationID. Two commands open,
' in the "main" workspace, Asset and Discrepancy lists filtered by the selected location, and each
' list is reused across invocations.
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
    Public Class eaLocationWorkWithController
        Inherits WorkWithControllerBase(Of eaLocationWorkItem, eaLocationDataSet)

        Public KeysRow As eaLocationDataSet.eaLocationRow

        ''' <summary>
        ''' CLng converts "LocationID", so numeric strings and integers both load the matching
        ''' record.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaLocationDataAdapter().Fill(CType(dataSet, eaLocationDataSet), CLng(row("LocationID")))
        End Sub

        ''' <summary>
        ''' Skipped when no row is current. The id "ZenlaRix.eaAssetFillByLocationID" is looked up
        ''' before AddNew, so the command reuses one asset list per parent. Show reloads it through
        ''' "FillByLocationID" with the current row.
        ''' </summary>
        <LocalCommandHandler("eaAsset")> _
        Public Sub ShoweaAsset(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentRow Is Nothing Then
                Dim workWithItem As eaAssetWorkWithWorkItem = WorkItem.Parent.Items.Get(Of eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByLocationID")
                If workWithItem Is Nothing Then workWithItem = WorkItem.Parent.Items.AddNew(Of eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByLocationID")
                workWithItem.Show(WorkItem.Workspaces("main"), "FillByLocationID", CurrentRow)
            End If
        End Sub

        ''' <summary>
        ''' Uses its own id, "ZenlaRix.eaDiscrepancyFillByLocationID". This list is therefore kept
        ''' apart from the one the discrepancy status screen opens, even though both are
        ''' eaDiscrepancyWorkWithWorkItem instances under a parent.
        ''' </summary>
        <LocalCommandHandler("eaDiscrepancy")> _
        Public Sub ShoweaDiscrepancy(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentRow Is Nothing Then
                Dim workWithItem As eaDiscrepancyWorkWithWorkItem = WorkItem.Parent.Items.Get(Of eaDiscrepancyWorkWithWorkItem)("ZenlaRix.eaDiscrepancyFillByLocationID")
                If workWithItem Is Nothing Then workWithItem = WorkItem.Parent.Items.AddNew(Of eaDiscrepancyWorkWithWorkItem)("ZenlaRix.eaDiscrepancyFillByLocationID")
                workWithItem.Show(WorkItem.Workspaces("main"), "FillByLocationID", CurrentRow)
            End If
        End Sub

    End Class
End Namespace
