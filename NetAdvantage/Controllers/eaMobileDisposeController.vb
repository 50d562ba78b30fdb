Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaMobileDispose record. It saves the record through the
''' eaMobileDispose data adapter, picks or opens its reason.
''' </summary>
Public Class eaMobileDisposeController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaMobileDisposeDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaMobileDisposeDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaMobileDisposeDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaMobileDispose adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaMobileDisposeDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the reason of the eaMobileDispose from the eaReason selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaReasonReasonID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaReasonSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaReasonSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaReason that fillByRow's "ReasonID" names: its row when the form
    ''' closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaReasonReasonID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaReasonWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaReasonWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaReasonDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaReasonDataSet), CLng(fillByRow("ReasonID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

#End Region

End Class
End Namespace
