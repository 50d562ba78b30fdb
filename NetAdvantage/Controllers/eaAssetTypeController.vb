Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaAssetType record. It saves the record through the eaAssetType data
''' adapter, picks or opens its asset category and company and creates or lists its eaAsset records.
''' </summary>
Public Class eaAssetTypeController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaAssetTypeDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaAssetTypeDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaAssetTypeDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaAssetType adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaAssetTypeDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the asset category of the eaAssetType from the eaAssetCategory selection
    ''' list: the row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaAssetCategoryAssetCategoryID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaAssetCategorySelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetCategorySelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaAssetCategory that fillByRow's "AssetCategoryID" names: its row when
    ''' the form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaAssetCategoryAssetCategoryID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaAssetCategoryWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetCategoryWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaAssetCategoryDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaAssetCategoryDataSet), CLng(fillByRow("AssetCategoryID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the company of the eaAssetType from the xCompanies selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelectxCompaniesCompanyID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.xCompaniesSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xCompaniesSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the xCompanies that fillByRow's "CompanyID" names: its row when the form
    ''' closes with OK, else Nothing.
    ''' </summary>
    Public Function ShowxCompaniesCompanyID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.xCompaniesWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xCompaniesWorkItem)()
        ZenlaRix.DataAdapterFactory.GetxCompaniesDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.xCompaniesDataSet), CLng(fillByRow("CompanyID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens a new eaAsset for the eaAssetType in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaAsset(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaAssetWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaAsset records of the eaAssetType in row (FillByAssetTypeID).
    ''' </summary>
    Public Sub VieweaAsset(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetTypeID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

#End Region

End Class
End Namespace
