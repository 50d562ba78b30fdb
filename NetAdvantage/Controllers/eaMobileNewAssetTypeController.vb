Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaMobileNewAssetType record. It saves the record through the
''' eaMobileNewAssetType data adapter, picks or opens its asset category.
''' </summary>
Public Class eaMobileNewAssetTypeController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaMobileNewAssetTypeDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaMobileNewAssetTypeDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaMobileNewAssetTypeDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaMobileNewAssetType adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaMobileNewAssetTypeDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the asset category of the eaMobileNewAssetType from the eaAssetCategory
    ''' selection list: the row picked, Nothing when none is.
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

#End Region

End Class
End Namespace
