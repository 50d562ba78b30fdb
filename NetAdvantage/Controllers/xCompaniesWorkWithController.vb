' Work-with controller for companies: Fill loads one company into the given dataset from the Long
' under "CompanyID" in the key dictionary, and three command handlers open the asset types,
' addresses and contacts linked to the current row. Each handler looks up its work-with item in
' the parent work item under a fixed ID, creates it only if the lookup yields Nothing, and shows
' it in this work item's "main" workspace filled by "FillByCompanyID". The IDs differ from those
' used for the address-type filter, so addresses by company and by address type get separate
' instances.
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    Public Class xCompaniesWorkWithController
        Inherits WorkWithControllerBase(Of xCompaniesWorkItem, ZenlaRix.xCompaniesDataSet)
        Public KeysRow As ZenlaRix.xCompaniesDataSet.xCompaniesRow
        ''' <summary>
        ''' A missing "CompanyID" key throws, and a DBNull value fails the Long conversion.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxCompanies As ZenlaRix.xCompaniesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompaniesDataAdapter
            adapterxCompanies.Fill(dataSet, CType(row("CompanyID"), Long))
        End Sub

#Region " Handling command eaAssetType "

        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("eaAssetType")> _
        Public Sub ShoweaAssetType(ByVal sender As Object, ByVal e As EventArgs)
            ' Without a current row there is no company to fill by, so the command does nothing.
            If Not Nothing Is Me.CurrentRow Then
                ' The instance lives in the parent, so it is reused across repeated commands
                ' rather than recreated.
                Dim workWithItem As eaAssetTypeWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of eaAssetTypeWorkWithWorkItem)("ZenlaRix.eaAssetTypeFillByCompanyID")
                If workWithItem Is Nothing Then
                    workWithItem = Me.WorkItem.Parent.Items.AddNew(Of eaAssetTypeWorkWithWorkItem)("ZenlaRix.eaAssetTypeFillByCompanyID")
                End If
                workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByCompanyID", Me.CurrentRow)
            End If
        End Sub
#End Region

#Region " Handling command xAddresses "

        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("xAddresses")> _
        Public Sub ShowxAddresses(ByVal sender As Object, ByVal e As EventArgs)
            ' Same lookup-or-create pattern, using the ID for addresses filtered by company.
            If Not Nothing Is Me.CurrentRow Then
                Dim workWithItem As xAddressesWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillByCompanyID")
                If workWithItem Is Nothing Then
                    workWithItem = Me.WorkItem.Parent.Items.AddNew(Of xAddressesWorkWithWorkItem)("ZenlaRix.xAddressesFillByCompanyID")
                End If
                workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByCompanyID", Me.CurrentRow)
            End If
        End Sub
#End Region

#Region " Handling command xContacts "

        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("xContacts")> _
        Public Sub ShowxContacts(ByVal sender As Object, ByVal e As EventArgs)
            ' Same lookup-or-create pattern, using the ID for contacts filtered by company.
            If Not Nothing Is Me.CurrentRow Then
                Dim workWithItem As xContactsWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of xContactsWorkWithWorkItem)("ZenlaRix.xContactsFillByCompanyID")
                If workWithItem Is Nothing Then
                    workWithItem = Me.WorkItem.Parent.Items.AddNew(Of xContactsWorkWithWorkItem)("ZenlaRix.xContactsFillByCompanyID")
                End If
                workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByCompanyID", Me.CurrentRow)
            End If
        End Sub
#End Region


    End Class
End Namespace
