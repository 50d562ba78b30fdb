Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileDispose. Its commands open the current row's record in the
''' eaMobileDispose form.
''' </summary>
Public Class eaMobileDisposeWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileDisposeWorkItem, ZenlaRix.eaMobileDisposeDataSet)

    ''' <summary>
    ''' Loads the record whose "MobileDisposeID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileDisposeDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileDisposeDataSet), CLng(row("MobileDisposeID")))
    End Sub

End Class
End Namespace
