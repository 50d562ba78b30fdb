Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaMobileCheckOut record. It saves the record through the
''' eaMobileCheckOut data adapter, picks or opens its contact.
''' </summary>
Public Class eaMobileCheckOutController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaMobileCheckOutDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaMobileCheckOutDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaMobileCheckOutDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaMobileCheckOut adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaMobileCheckOutDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the contact of the eaMobileCheckOut from the xContacts selection list:
    ''' the row picked, Nothing when none is.
    ''' </summary>
    Public Function SelectxContactsContactID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.xContactsSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xContactsSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the xContacts that fillByRow's "ContactID" names: its row when the form
    ''' closes with OK, else Nothing.
    ''' </summary>
    Public Function ShowxContactsContactID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.xContactsWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xContactsWorkItem)()
        ZenlaRix.DataAdapterFactory.GetxContactsDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.xContactsDataSet), CLng(fillByRow("ContactID")))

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
