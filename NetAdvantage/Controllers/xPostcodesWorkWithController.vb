' List controller for postcodes. Fill loads the dataset for one PostcodeID from a key dictionary.
' The "xAddresses" command shows the addresses list for the selected postcode through a single
' work item kept in the parent's collection under a fixed key.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports ZenlaRix

Namespace Controllers
Public Class xPostcodesWorkWithController

    Inherits WorkWithControllerBase(Of WorkItems.xPostcodesWorkItem, ZenlaRix.xPostcodesDataSet)

    Public KeysRow As ZenlaRix.xPostcodesDataSet.xPostcodesRow
    

#Region "Methods"

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' "PostcodeID" must convert with CLng: 12 fills postcode 12, while DBNull or non-numeric
        ' text throws.
        DataAdapterFactory.GetxPostcodesDataAdapter.Fill(CType(dataSet, ZenlaRix.xPostcodesDataSet), CLng(row("PostcodeID")))
    End Sub

#End Region

#Region "Links"

    <LocalCommandHandler("xAddresses")> _
    Public Sub ShowxAddresses(ByVal sender As Object, ByVal e As EventArgs)
        ' Without a selected row the command does nothing.
        If CurrentRow IsNot Nothing Then
            Dim wi As WorkItems.xAddressesWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix." & "xAddressesFillByPostcodeID")
            ' Created only when the parent has no work item under this key yet, so later clicks
            ' reuse it.
            If wi Is Nothing Then wi = Me.WorkItem.Parent.Items.AddNew(Of WorkItems.xAddressesWorkWithWorkItem)("ZenlaRix." & "xAddressesFillByPostcodeID")
            wi.Show(Me.WorkItem.Workspaces("main"), "FillByPostcodeID", CurrentRow)
        End If
    End Sub

#End Region


End Class
End Namespace
