Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
''' <summary>
''' Specializes the generic work-with base for the xDefaults work item and typed dataset, so this
''' class only supplies loading by key.
''' </summary>
Public Class xDefaultsWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xDefaultsWorkItem, ZenlaRix.xDefaultsDataSet)

    Public KeysRow As ZenlaRix.xDefaultsDataSet.xDefaultsRow
    

#Region "Methods"

    ''' <summary>
    ''' Casts to xDefaultsDataSet (other dataset types throw), then loads by DefaultID; CLng accepts
    ''' strings and rounds fractions, e.g. "42" gives 42.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' DefaultID must be present and convertible to Long. DBNull throws InvalidCastException.
        DataAdapterFactory.GetxDefaultsDataAdapter.Fill(CType(dataSet, ZenlaRix.xDefaultsDataSet), CLng(row("DefaultID")))
    End Sub

#End Region

End Class
End Namespace
