Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
    ''' List controller for configuration setting records. Fill loads one record by its key.
    ''' </summary>
    Public Class xConfigurationsWorkWithController
        Inherits WorkWithControllerBase(Of xConfigurationsWorkItem, ZenlaRix.xConfigurationsDataSet)
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxConfigurations As ZenlaRix.xConfigurationsDataAdapter = ZenlaRix.DataAdapterFactory.GetxConfigurationsDataAdapter
            ' The row must contain ConfigurationKey and ConfigurationPC, so a missing key or DBNull throws.
            adapterxConfigurations.Fill(CType(dataSet, ZenlaRix.xConfigurationsDataSet), CType(row("ConfigurationKey"), String), CType(row("ConfigurationPC"), String))
        End Sub

    End Class
End Namespace
