' Work-with controller for addresses whose only override, Fill, loads one address into the given
' dataset using the Long stored under "AddressID" in the key dictionary; a missing key throws and
' a DBNull value fails the conversion.
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    Public Class xAddressesWorkWithController
        Inherits WorkWithControllerBase(Of xAddressesWorkItem, ZenlaRix.xAddressesDataSet)
        Public KeysRow As ZenlaRix.xAddressesDataSet.xAddressesRow
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxAddresses As ZenlaRix.xAddressesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressesDataAdapter
            adapterxAddresses.Fill(dataSet, CType(row("AddressID"), Long))
        End Sub
    End Class
End Namespace
