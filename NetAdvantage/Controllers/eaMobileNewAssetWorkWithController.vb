Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileNewAsset. Its commands open the current row's record in
''' the eaMobileNewAsset form.
''' </summary>
Public Class eaMobileNewAssetWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileNewAssetWorkItem, ZenlaRix.eaMobileNewAssetDataSet)

    ''' <summary>
    ''' Loads the record whose "MobileNewAssetID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileNewAssetDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileNewAssetDataSet), CLng(row("MobileNewAssetID")))
    End Sub

End Class
End Namespace
