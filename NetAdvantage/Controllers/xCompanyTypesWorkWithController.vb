Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
    ''' List controller for company type records. Fill loads one record by its key.
    ''' </summary>
    Public Class xCompanyTypesWorkWithController
        Inherits WorkWithControllerBase(Of xCompanyTypesWorkItem, ZenlaRix.xCompanyTypesDataSet)
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxCompanyTypes As ZenlaRix.xCompanyTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompanyTypesDataAdapter
            ' The row must contain CompanyTypeID, so a missing key or DBNull throws.
            adapterxCompanyTypes.Fill(CType(dataSet, ZenlaRix.xCompanyTypesDataSet), CType(row("CompanyTypeID"), Long))
        End Sub

    End Class
End Namespace
