Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaAssetCategory. Its commands open the current row's record in the
''' eaAssetCategory form, and its relationships the eaAssetType and eaMobileNewAssetType lists of
''' the current row.
''' </summary>
Public Class eaAssetCategoryWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaAssetCategoryWorkItem, ZenlaRix.eaAssetCategoryDataSet)

    ''' <summary>
    ''' Loads the record whose "AssetCategoryID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaAssetCategoryDataAdapter.Fill(CType(dataSet, ZenlaRix.eaAssetCategoryDataSet), CLng(row("AssetCategoryID")))
    End Sub

    ''' <summary>
    ''' Shows the eaAssetType list of the current asset category in the "main" workspace
    ''' (FillByAssetCategoryID). The list is kept on the parent under a fixed ID, so a second click
    ''' shows it again. Nothing happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaAssetType")> _
    Public Sub ShoweaAssetType(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaAssetTypeWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaAssetTypeWorkWithWorkItem)("ZenlaRix.eaAssetTypeFillByAssetCategoryID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetTypeWorkWithWorkItem)("ZenlaRix.eaAssetTypeFillByAssetCategoryID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetCategoryID", Me.CurrentRow)

        End If
    End Sub

    ''' <summary>
    ''' Shows the eaMobileNewAssetType list of the current asset category in the "main" workspace
    ''' (FillByAssetCategoryID). The list is kept on the parent under a fixed ID, so a second click
    ''' shows it again. Nothing happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaMobileNewAssetType")> _
    Public Sub ShoweaMobileNewAssetType(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaMobileNewAssetTypeWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaMobileNewAssetTypeWorkWithWorkItem)("ZenlaRix.eaMobileNewAssetTypeFillByAssetCategoryID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileNewAssetTypeWorkWithWorkItem)("ZenlaRix.eaMobileNewAssetTypeFillByAssetCategoryID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAssetCategoryID", Me.CurrentRow)

        End If
    End Sub

End Class
End Namespace
