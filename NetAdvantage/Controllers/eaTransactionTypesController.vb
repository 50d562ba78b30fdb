Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaTransactionTypes record. It saves the record through the
''' eaTransactionTypes data adapter, creates or lists its eaTransaction records.
''' </summary>
Public Class eaTransactionTypesController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaTransactionTypesDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaTransactionTypesDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaTransactionTypesDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaTransactionTypes adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaTransactionTypesDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Opens a new eaTransaction for the eaTransactionTypes in row, whose keys the new record
    ''' takes.
    ''' </summary>
    Public Sub NeweaTransaction(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaTransactionWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaTransaction records of the eaTransactionTypes in row
    ''' (FillByTransactionTypeID).
    ''' </summary>
    Public Sub VieweaTransaction(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByTransactionTypeID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

#End Region

End Class
End Namespace
