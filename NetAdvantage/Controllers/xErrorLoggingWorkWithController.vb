Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
''' <summary>
''' Specializes the generic work-with base for the xErrorLogging work item and typed dataset, so
''' this class only supplies loading by key.
''' </summary>
Public Class xErrorLoggingWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xErrorLoggingWorkItem, ZenlaRix.xErrorLoggingDataSet)

    Public KeysRow As ZenlaRix.xErrorLoggingDataSet.xErrorLoggingRow
    

#Region "Methods"

    ''' <summary>
    ''' Casts to xErrorLoggingDataSet (other dataset types throw), then loads by LogId; CLng rounds
    ''' fractions to even, e.g. 2.5 gives 2.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' LogId must be present and convertible to Long. DBNull throws InvalidCastException.
        DataAdapterFactory.GetxErrorLoggingDataAdapter.Fill(CType(dataSet, ZenlaRix.xErrorLoggingDataSet), CLng(row("LogId")))
    End Sub

#End Region

End Class
End Namespace
