Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaSite. Its commands open the current row's record in the eaSite
''' form, and its relationships the eaLocation and eaMobileNewLocations lists of the current row.
''' </summary>
Public Class eaSiteWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaSiteWorkItem, ZenlaRix.eaSiteDataSet)

    ''' <summary>
    ''' Loads the record whose "SiteID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaSiteDataAdapter.Fill(CType(dataSet, ZenlaRix.eaSiteDataSet), CLng(row("SiteID")))
    End Sub

    ''' <summary>
    ''' Shows the eaLocation list of the current site in the "main" workspace (FillBySiteID). The
    ''' list is kept on the parent under a fixed ID, so a second click shows it again. Nothing
    ''' happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaLocation")> _
    Public Sub ShoweaLocation(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaLocationWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaLocationWorkWithWorkItem)("ZenlaRix.eaLocationFillBySiteID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationWorkWithWorkItem)("ZenlaRix.eaLocationFillBySiteID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillBySiteID", Me.CurrentRow)

        End If
    End Sub

    ''' <summary>
    ''' Shows the eaMobileNewLocations list of the current site in the "main" workspace
    ''' (FillBySiteID). The list is kept on the parent under a fixed ID, so a second click shows it
    ''' again. Nothing happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaMobileNewLocations")> _
    Public Sub ShoweaMobileNewLocations(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaMobileNewLocationsWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaMobileNewLocationsWorkWithWorkItem)("ZenlaRix.eaMobileNewLocationsFillBySiteID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileNewLocationsWorkWithWorkItem)("ZenlaRix.eaMobileNewLocationsFillBySiteID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillBySiteID", Me.CurrentRow)

        End If
    End Sub

End Class
End Namespace
