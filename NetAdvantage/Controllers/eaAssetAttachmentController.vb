Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaAssetAttachment record. It saves the record through the
''' eaAssetAttachment data adapter, picks or opens its asset and attachment type.
''' </summary>
Public Class eaAssetAttachmentController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaAssetAttachmentDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaAssetAttachmentDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaAssetAttachmentDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaAssetAttachment adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaAssetAttachmentDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the asset of the eaAssetAttachment from the eaAsset selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaAssetAssetID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaAsset that fillByRow's "AssetID" names: its row when the form closes
    ''' with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaAssetAssetID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaAssetWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaAssetDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaAssetDataSet), CLng(fillByRow("AssetID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the attachment type of the eaAssetAttachment from the
    ''' xContactAttachmentType selection list: the row picked, Nothing when none is.
    ''' </summary>
    Public Function SelectxContactAttachmentTypeAttachmentTypeID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.xContactAttachmentTypeSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xContactAttachmentTypeSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the xContactAttachmentType that fillByRow's "AttachmentTypeID" names: its
    ''' row when the form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShowxContactAttachmentTypeAttachmentTypeID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.xContactAttachmentTypeWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xContactAttachmentTypeWorkItem)()
        ZenlaRix.DataAdapterFactory.GetxContactAttachmentTypeDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.xContactAttachmentTypeDataSet), CLng(fillByRow("AttachmentTypeID")))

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
