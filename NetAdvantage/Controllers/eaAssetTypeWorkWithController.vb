Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaAssetType. Its commands open the current row's record in the
''' eaAssetType form, and its relationships the eaAsset lists of the current row.
''' </summary>
Public Class eaAssetTypeWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaAssetTypeWorkItem, ZenlaRix.eaAssetTypeDataSet)

    ''' <summary>
    ''' Loads the record whose "AssetTypeID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaAssetTypeDataAdapter.Fill(CType(dataSet, ZenlaRix.eaAssetTypeDataSet), CLng(row("AssetTypeID")))
    End Sub

    ''' <summary>
    ''' Shows the eaAsset list of the current asset type in the "main" workspace
    ''' (FillByAssetTypeID). The list is kept on the parent under a fixed ID, so a second click
    ''' shows it again. Nothing happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaAsset")> _
    Public Sub ShoweaAsset(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaAssetWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByAssetTypeID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetWorkWithWorkItem)("ZenlaRix.eaAssetFillByAssetTypeID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetTypeID", Me.CurrentRow)

        End If
    End Sub

End Class
End Namespace
