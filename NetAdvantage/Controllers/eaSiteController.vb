Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaSite record. It saves the record through the eaSite data adapter,
''' creates or lists its eaLocation and eaMobileNewLocations records.
''' </summary>
Public Class eaSiteController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaSiteDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaSiteDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaSiteDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaSite adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaSiteDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Opens a new eaLocation for the eaSite in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaLocation(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaLocationWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaLocation records of the eaSite in row (FillBySiteID).
    ''' </summary>
    Public Sub VieweaLocation(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaLocationSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillBySiteID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Opens a new eaMobileNewLocations for the eaSite in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaMobileNewLocations(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaMobileNewLocationsWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileNewLocationsWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaMobileNewLocations records of the eaSite in row (FillBySiteID).
    ''' </summary>
    Public Sub VieweaMobileNewLocations(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaMobileNewLocationsSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileNewLocationsSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillBySiteID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

#End Region

End Class
End Namespace
