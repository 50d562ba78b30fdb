Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
''' <summary>
''' Specializes the generic work-with base for the xLicenses work item and typed dataset, so this
''' class only supplies loading by key.
''' </summary>
Public Class xLicensesWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xLicensesWorkItem, ZenlaRix.xLicensesDataSet)

    Public KeysRow As ZenlaRix.xLicensesDataSet.xLicensesRow
   

#Region "Methods"

    ''' <summary>
    ''' Casts to xLicensesDataSet (other dataset types throw), then loads by LicenseKey; CStr turns
    ''' non-string keys into text, e.g. 42 gives "42".
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' LicenseKey is a string key. DBNull makes CStr throw InvalidCastException.
        DataAdapterFactory.GetxLicensesDataAdapter.Fill(CType(dataSet, ZenlaRix.xLicensesDataSet), CStr(row("LicenseKey")))
    End Sub

#End Region

End Class
End Namespace
