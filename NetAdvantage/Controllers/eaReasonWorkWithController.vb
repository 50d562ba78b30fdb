Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaReason. Its commands open the current row's record in the
''' eaReason form, and its relationships the eaMobileDispose and eaTransaction lists of the current
''' row.
''' </summary>
Public Class eaReasonWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaReasonWorkItem, ZenlaRix.eaReasonDataSet)

    ''' <summary>
    ''' Loads the record whose "ReasonID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaReasonDataAdapter.Fill(CType(dataSet, ZenlaRix.eaReasonDataSet), CLng(row("ReasonID")))
    End Sub

    ''' <summary>
    ''' Shows the eaMobileDispose list of the current reason in the "main" workspace
    ''' (FillByReasonID). The list is kept on the parent under a fixed ID, so a second click shows
    ''' it again. Nothing happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaMobileDispose")> _
    Public Sub ShoweaMobileDispose(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaMobileDisposeWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaMobileDisposeWorkWithWorkItem)("ZenlaRix.eaMobileDisposeFillByReasonID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileDisposeWorkWithWorkItem)("ZenlaRix.eaMobileDisposeFillByReasonID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByReasonID", Me.CurrentRow)

        End If
    End Sub

    ''' <summary>
    ''' Shows the eaTransaction list of the current reason in the "main" workspace (FillByReasonID).
    ''' The list is kept on the parent under a fixed ID, so a second click shows it again. Nothing
    ''' happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaTransaction")> _
    Public Sub ShoweaTransaction(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByReasonID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByReasonID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByReasonID", Me.CurrentRow)

        End If
    End Sub

End Class
End Namespace
