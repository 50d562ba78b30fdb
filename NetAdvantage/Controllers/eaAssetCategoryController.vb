Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaAssetCategory record. It saves the record through the
''' eaAssetCategory data adapter, creates or lists its eaAssetType and eaMobileNewAssetType records.
''' </summary>
Public Class eaAssetCategoryController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaAssetCategoryDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaAssetCategoryDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaAssetCategoryDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaAssetCategory adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaAssetCategoryDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Opens a new eaAssetType for the eaAssetCategory in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaAssetType(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaAssetTypeWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetTypeWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaAssetType records of the eaAssetCategory in row (FillByAssetCategoryID).
    ''' </summary>
    Public Sub VieweaAssetType(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaAssetTypeSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetTypeSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetCategoryID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Opens a new eaMobileNewAssetType for the eaAssetCategory in row, whose keys the new record
    ''' takes.
    ''' </summary>
    Public Sub NeweaMobileNewAssetType(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaMobileNewAssetTypeWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileNewAssetTypeWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaMobileNewAssetType records of the eaAssetCategory in row
    ''' (FillByAssetCategoryID).
    ''' </summary>
    Public Sub VieweaMobileNewAssetType(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaMobileNewAssetTypeSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMobileNewAssetTypeSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetCategoryID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

#End Region

End Class
End Namespace
