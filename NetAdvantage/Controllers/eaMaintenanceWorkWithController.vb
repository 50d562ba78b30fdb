' Drives the browse list for maintenance records. Fill loads one record by MaintenanceID. The
' "eaAsset" command opens, in the "main" workspace, an asset list filtered by the selected
' maintenance.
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
    Public Class eaMaintenanceWorkWithController
        Inherits WorkWithControllerBase(Of eaMaintenanceWorkItem, eaMaintenanceDataSet)

        Public KeysRow As eaMaintenanceDataSet.eaMaintenanceRow

        ''' <summary>
        ''' CLng converts "MaintenanceID", so numeric strings are accepted as keys.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaMaintenanceDataAdapter().Fill(CType(dataSet, eaMaintenanceDataSet), CLng(row("MaintenanceID")))
        End Sub

        ''' <summary>
        ''' Does nothing without a current row. The id "ZenlaRix.eaAssetFillByMaintenanceID" differs
        ''' from the one the location screen uses, so the two asset lists stay separate work items.
        ''' </summary>
        <LocalCommandHandler("eaAsset")> _
        Public Sub ShoweaAsset(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentRow Is Nothing Then
                Dim workWithItem As eaAssetWorkWithWorkItem = WorkItem.Parent.Items.Get(Of eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByMaintenanceID")
                If workWithItem Is Nothing Then workWithItem = WorkItem.Parent.Items.AddNew(Of eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByMaintenanceID")
                workWithItem.Show(WorkItem.Workspaces("main"), "FillByMaintenanceID", CurrentRow)
            End If
        End Sub

    End Class
End Namespace
