' Loads one asset record by its key and opens lists of related records for the asset the user has
' selected. Fill receives the key values as a dictionary and loads the asset data set through the
' adapter factory. Each command handler runs only when CurrentRow is set. It finds or creates a
' list work item in the parent work item, under a key that names both the entity and the fill
' method, and shows that list in the "main" workspace filtered by the current row. Reusing the
' keyed work item means a repeated command shows the existing list again instead of adding another
' one.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Controllers
Public Class eaAssetWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaAssetWorkItem, ZenlaRix.eaAssetDataSet)

    ''' <summary>
    ''' Typed to the eaAssetRow of the data set that Fill loads.
    ''' </summary>
    Public KeysRow As ZenlaRix.eaAssetDataSet.eaAssetRow

    ''' <summary>
    ''' The "AssetID" entry goes through CLng, so an Integer 42 and the string "42" both become 42L.
    ''' A DBNull value makes CLng raise InvalidCastException before the adapter is called.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaAssetDataAdapter.Fill(dataSet, CLng(row("AssetID")))
    End Sub

	''' <summary>
	''' The attribute binds this handler to the "eaAssetAttachment" command. With no selected row,
	''' the handler does nothing.
	''' </summary>
	<LocalCommandHandler("eaAssetAttachment")> _
	Public Sub ShoweaAssetAttachment(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            ' Items.Get returns Nothing when no item has this key, and the check below relies on
            ' that. AddNew must use the same string so the next lookup finds the item.
            Dim workWithItem As NetAdvantage.WorkItems.eaAssetAttachmentWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaAssetAttachmentWorkWithWorkItem)("ZenlaRix.eaAssetAttachmentFillByAssetID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetAttachmentWorkWithWorkItem)("ZenlaRix.eaAssetAttachmentFillByAssetID")
            End If

            ' "FillByAssetID" names the fill method the list runs, and CurrentRow supplies the
            ' asset it filters on.
            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetID", Me.CurrentRow)

        End If
    End Sub

	<LocalCommandHandler("eaDepreciation")> _
	Public Sub ShoweaDepreciation(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            ' The same find-or-create pattern is used here. This key ends in FillByAssetID, while
            ' the depreciation-class controller uses a FillByDepreciationClassID key for the same
            ' work item type, so the two filtered lists never share an entry.
            Dim workWithItem As NetAdvantage.WorkItems.eaDepreciationWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaDepreciationWorkWithWorkItem)("ZenlaRix.eaDepreciationFillByAssetID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationWorkWithWorkItem)("ZenlaRix.eaDepreciationFillByAssetID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetID", Me.CurrentRow)

        End If
    End Sub

	<LocalCommandHandler("eaMissingStock")> _
	Public Sub ShoweaMissingStock(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaMissingStockWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaMissingStockWorkWithWorkItem)("ZenlaRix.eaMissingStockFillByAssetID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaMissingStockWorkWithWorkItem)("ZenlaRix.eaMissingStockFillByAssetID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetID", Me.CurrentRow)

        End If
    End Sub

	<LocalCommandHandler("eaTransaction")> _
	Public Sub ShoweaTransaction(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByAssetID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByAssetID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetID", Me.CurrentRow)

        End If
    End Sub


End Class
End Namespace
