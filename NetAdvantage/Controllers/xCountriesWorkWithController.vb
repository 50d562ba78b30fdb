' List controller for countries. Fill loads the dataset for one CountryID from a key dictionary.
' The "xAddresses" command opens the addresses list for the selected country, reusing a single
' work item kept in the parent's collection under a fixed key.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
Public Class xCountriesWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xCountriesWorkItem, ZenlaRix.xCountriesDataSet)

    Public KeysRow As ZenlaRix.xCountriesDataSet.xCountriesRow
    

#Region "Methods"

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' CLng needs a numeric "CountryID": a value of 7 fills country 7, while DBNull or
        ' non-numeric text throws.
        DataAdapterFactory.GetxCountriesDataAdapter.Fill(CType(dataSet, ZenlaRix.xCountriesDataSet), CLng(row("CountryID")))
    End Sub

#End Region

#Region "Links"

    <LocalCommandHandler("xAddresses")> _
    Public Sub ShowxAddresses(ByVal sender As Object, ByVal e As EventArgs)
        ' The command is ignored until a row is selected.
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.xAddressesWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix." & "xAddressesFillByCountryID")
            ' Creates the addresses work item only when the parent holds none under this key.
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix." & "xAddressesFillByCountryID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByCountryID", CurrentRow)
        End If
    End Sub

#End Region

End Class
End Namespace
