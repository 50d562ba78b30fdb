Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaReason record. It saves the record through the eaReason data
''' adapter, creates or lists its eaMobileDispose and eaTransaction records.
''' </summary>
Public Class eaReasonController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaReasonDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaReasonDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaReasonDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaReason adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaReasonDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Opens a new eaMobileDispose for the eaReason in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaMobileDispose(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaMobileDisposeWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileDisposeWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaMobileDispose records of the eaReason in row (FillByReasonID).
    ''' </summary>
    Public Sub VieweaMobileDispose(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaMobileDisposeSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileDisposeSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByReasonID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Opens a new eaTransaction for the eaReason in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaTransaction(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaTransactionWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaTransaction records of the eaReason in row (FillByReasonID).
    ''' </summary>
    Public Sub VieweaTransaction(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByReasonID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

#End Region

End Class
End Namespace
