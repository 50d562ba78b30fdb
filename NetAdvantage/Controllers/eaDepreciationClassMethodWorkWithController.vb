' Loads a depreciation class method by DepreciationClassMethodID. On the "eaDepreciationClass"
' command, it shows the classes filtered by the selected method. Without a current row the handler
' does nothing. Otherwise it reuses or creates the list work item in the parent under a key built
' from the entity and the fill method, then shows it in "main" filtered by the current row.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDepreciationClassMethodWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaDepreciationClassMethodWorkItem, ZenlaRix.eaDepreciationClassMethodDataSet)

    Public KeysRow As ZenlaRix.eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ' CLng converts the key, so an Integer 5 becomes 5L. A DBNull value raises
        ' InvalidCastException.
        ZenlaRix.DataAdapterFactory.GeteaDepreciationClassMethodDataAdapter.Fill(dataSet, CLng(row("DepreciationClassMethodID")))
    End Sub

	<LocalCommandHandler("eaDepreciationClass")> _
	Public Sub ShoweaDepreciationClass(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaDepreciationClassWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaDepreciationClassWorkWithWorkItem)("ZenlaRix.eaDepreciationClassFillByDepreciationClassMethodID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationClassWorkWithWorkItem)("ZenlaRix.eaDepreciationClassFillByDepreciationClassMethodID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByDepreciationClassMethodID", Me.CurrentRow)

        End If
    End Sub


End Class
End Namespace
