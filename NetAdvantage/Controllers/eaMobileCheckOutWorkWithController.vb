Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileCheckOut. Its commands open the current row's record in
''' the eaMobileCheckOut form.
''' </summary>
Public Class eaMobileCheckOutWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileCheckOutWorkItem, ZenlaRix.eaMobileCheckOutDataSet)

    ''' <summary>
    ''' Loads the record whose "MobileCheckOutID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileCheckOutDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileCheckOutDataSet), CLng(row("MobileCheckOutID")))
    End Sub

End Class
End Namespace
