' Loads a depreciation record by converting the "DepreciationID" key with CLng, so an Integer 9
' becomes 9L, and adds no command handlers of its own.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDepreciationWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaDepreciationWorkItem, ZenlaRix.eaDepreciationDataSet)

    Public KeysRow As ZenlaRix.eaDepreciationDataSet.eaDepreciationRow

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaDepreciationDataAdapter.Fill(dataSet, CLng(row("DepreciationID")))
    End Sub

End Class
End Namespace
