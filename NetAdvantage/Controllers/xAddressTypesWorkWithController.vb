' Work-with controller for address types: Fill loads one record into the given dataset using the
' Long under "AddressTypeID" in the key dictionary, and the "xAddresses" command opens the
' addresses linked to the current row. That address work-with item is stored in the parent work
' item under a fixed ID and created only when the lookup yields Nothing, so repeated commands
' reuse one instance, shown in this work item's "main" workspace.
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    Public Class xAddressTypesWorkWithController
        Inherits WorkWithControllerBase(Of xAddressTypesWorkItem, ZenlaRix.xAddressTypesDataSet)
        Public KeysRow As ZenlaRix.xAddressTypesDataSet.xAddressTypesRow
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxAddressTypes As ZenlaRix.xAddressTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressTypesDataAdapter
            adapterxAddressTypes.Fill(dataSet, CType(row("AddressTypeID"), Long))
        End Sub

#Region " Handling command xAddresses "

        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("xAddresses")> _
        Public Sub ShowxAddresses(ByVal sender As Object, ByVal e As EventArgs)
            ' With no current row there is nothing to fill by, so the command does nothing.
            If Not Nothing Is Me.CurrentRow Then
                Dim workWithItem As xAddressesWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillByAddressTypeID")
                If workWithItem Is Nothing Then
                    workWithItem = Me.WorkItem.Parent.Items.AddNew(Of xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillByAddressTypeID")
                End If
                workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAddressTypeID", Me.CurrentRow)
            End If
        End Sub
#End Region


    End Class
End Namespace
