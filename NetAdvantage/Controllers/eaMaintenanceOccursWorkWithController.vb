' Drives the browse list for MaintenanceOccurs records. Fill loads one record by key. The
' "eaMaintenance" command opens, in the "main" workspace, a Maintenance list filtered by the
' selected row.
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
    Public Class eaMaintenanceOccursWorkWithController
        Inherits WorkWithControllerBase(Of eaMaintenanceOccursWorkItem, eaMaintenanceOccursDataSet)

        Public KeysRow As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow

        ''' <summary>
        ''' "MaintenanceOccursID" must be in the dictionary. CLng turns "3" or 3 into key 3.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaMaintenanceOccursDataAdapter().Fill(CType(dataSet, eaMaintenanceOccursDataSet), CLng(row("MaintenanceOccursID")))
        End Sub

        ''' <summary>
        ''' Ignored without a current row. It reuses the list registered under the fixed id in the
        ''' parent, creating it only on first use, then refills it through
        ''' "FillByMaintenanceOccursID".
        ''' </summary>
        <LocalCommandHandler("eaMaintenance")> _
        Public Sub ShoweaMaintenance(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentRow Is Nothing Then
                Dim workWithItem As eaMaintenanceWorkWithWorkItem = WorkItem.Parent.Items.Get(Of eaMaintenanceWorkWithWorkItem)("ZenlaRix.eaMaintenanceFillByMaintenanceOccursID")
                If workWithItem Is Nothing Then workWithItem = WorkItem.Parent.Items.AddNew(Of eaMaintenanceWorkWithWorkItem)("ZenlaRix.eaMaintenanceFillByMaintenanceOccursID")
                workWithItem.Show(WorkItem.Workspaces("main"), "FillByMaintenanceOccursID", CurrentRow)
            End If
        End Sub

    End Class
End Namespace
