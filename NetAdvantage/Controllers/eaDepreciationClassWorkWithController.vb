' Loads a depreciation class by DepreciationClassID. On the "eaDepreciation" command, it lists the
' selected class's depreciation records in the "main" workspace, reusing the parent's work item
' stored under the class-specific key.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaDepreciationClassWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaDepreciationClassWorkItem, ZenlaRix.eaDepreciationClassDataSet)

    Public KeysRow As ZenlaRix.eaDepreciationClassDataSet.eaDepreciationClassRow

    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaDepreciationClassDataAdapter.Fill(dataSet, CLng(row("DepreciationClassID")))
    End Sub

	<LocalCommandHandler("eaDepreciation")> _
	Public Sub ShoweaDepreciation(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            ' The key ends in FillByDepreciationClassID, unlike the FillByAssetID key the asset
            ' controller uses for the same work item type, so the two filtered lists stay
            ' separate.
            Dim workWithItem As NetAdvantage.WorkItems.eaDepreciationWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaDepreciationWorkWithWorkItem)("ZenlaRix.eaDepreciationFillByDepreciationClassID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationWorkWithWorkItem)("ZenlaRix.eaDepreciationFillByDepreciationClassID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByDepreciationClassID", Me.CurrentRow)

        End If
    End Sub


End Class
End Namespace
