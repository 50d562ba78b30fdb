Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileMaintenance. Its commands open the current row's record in
''' the eaMobileMaintenance form.
''' </summary>
Public Class eaMobileMaintenanceWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileMaintenanceWorkItem, ZenlaRix.eaMobileMaintenanceDataSet)

    ''' <summary>
    ''' Loads the record whose "MobileMaintenanceID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileMaintenanceDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileMaintenanceDataSet), CLng(row("MobileMaintenanceID")))
    End Sub

End Class
End Namespace
