Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaMobileNewLocations record. It saves the record through the
''' eaMobileNewLocations data adapter, picks or opens its site.
''' </summary>
Public Class eaMobileNewLocationsController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaMobileNewLocationsDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaMobileNewLocationsDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaMobileNewLocationsDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaMobileNewLocations adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaMobileNewLocationsDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the site of the eaMobileNewLocations from the eaSite selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaSiteSiteID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaSiteSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaSiteSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaSite that fillByRow's "SiteID" names: its row when the form closes
    ''' with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaSiteSiteID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaSiteWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaSiteWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaSiteDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaSiteDataSet), CLng(fillByRow("SiteID")))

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
