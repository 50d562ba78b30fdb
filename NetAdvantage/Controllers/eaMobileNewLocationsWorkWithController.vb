Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileNewLocations. Its commands open the current row's record
''' in the eaMobileNewLocations form.
''' </summary>
Public Class eaMobileNewLocationsWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileNewLocationsWorkItem, ZenlaRix.eaMobileNewLocationsDataSet)

    ''' <summary>
    ''' Loads the record whose "MobileNewLocationID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileNewLocationsDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileNewLocationsDataSet), CLng(row("MobileNewLocationID")))
    End Sub

End Class
End Namespace
