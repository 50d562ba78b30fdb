Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaMobileMove. Its commands open the current row's record in the
''' eaMobileMove form.
''' </summary>
Public Class eaMobileMoveWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaMobileMoveWorkItem, ZenlaRix.eaMobileMoveDataSet)

    ''' <summary>
    ''' Loads the record whose "eaMobileMoveID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaMobileMoveDataAdapter.Fill(CType(dataSet, ZenlaRix.eaMobileMoveDataSet), CLng(row("eaMobileMoveID")))
    End Sub

End Class
End Namespace
