Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileNewAssetType. Its commands open the current row's record
''' in the eaMobileNewAssetType form.
''' </summary>
Public Class eaMobileNewAssetTypeWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileNewAssetTypeWorkItem, ZenlaRix.eaMobileNewAssetTypeDataSet)

    ''' <summary>
    ''' Loads the record whose "MobileNewAssetTypeID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileNewAssetTypeDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileNewAssetTypeDataSet), CLng(row("MobileNewAssetTypeID")))
    End Sub

End Class
End Namespace
