Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaTransaction. Its commands open the current row's record in the
''' eaTransaction form.
''' </summary>
Public Class eaTransactionWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaTransactionWorkItem, ZenlaRix.eaTransactionDataSet)

    ''' <summary>
    ''' Loads the record whose "TransactionID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaTransactionDataAdapter.Fill(CType(dataSet, ZenlaRix.eaTransactionDataSet), CLng(row("TransactionID")))
    End Sub

End Class
End Namespace
