Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaTransactionTypes. Its commands open the current row's record in
''' the eaTransactionTypes form, and its relationships the eaTransaction lists of the current row.
''' </summary>
Public Class eaTransactionTypesWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaTransactionTypesWorkItem, ZenlaRix.eaTransactionTypesDataSet)

    ''' <summary>
    ''' Loads the record whose "TransactionTypeID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaTransactionTypesDataAdapter.Fill(CType(dataSet, ZenlaRix.eaTransactionTypesDataSet), CLng(row("TransactionTypeID")))
    End Sub

    ''' <summary>
    ''' Shows the eaTransaction list of the current transaction type in the "main" workspace
    ''' (FillByTransactionTypeID). The list is kept on the parent under a fixed ID, so a second
    ''' click shows it again. Nothing happens without a current row.
    ''' </summary>
    <LocalCommandHandler("eaTransaction")> _
    Public Sub ShoweaTransaction(ByVal sender As Object, ByVal e As EventArgs)

        If Not CurrentRow Is Nothing Then

            Dim workWithItem As NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByTransactionTypeID")

            If workWithItem Is Nothing Then
                workWithItem = Me.WorkItem.Parent.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransactionFillByTransactionTypeID")
            End If

            workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByTransactionTypeID", Me.CurrentRow)

        End If
    End Sub

End Class
End Namespace
