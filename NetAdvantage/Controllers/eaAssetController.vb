Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaAsset record. It saves the record through the eaAsset data
''' adapter, picks or opens its asset type, condition, location, maintenance and department and
''' creates or lists its eaAssetAttachment, eaDepreciation, eaMissingStock and eaTransaction
''' records.
''' </summary>
Public Class eaAssetController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaAssetDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaAssetDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaAssetDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaAsset adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaAssetDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the asset type of the eaAsset from the eaAssetType selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaAssetTypeAssetTypeID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaAssetTypeSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetTypeSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaAssetType that fillByRow's "AssetTypeID" names: its row when the
    ''' form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaAssetTypeAssetTypeID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaAssetTypeWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetTypeWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaAssetTypeDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaAssetTypeDataSet), CLng(fillByRow("AssetTypeID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the condition of the eaAsset from the eaCondition selection list: the row
    ''' picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaConditionConditionID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaConditionSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaConditionSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaCondition that fillByRow's "ConditionID" names: its row when the
    ''' form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaConditionConditionID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaConditionWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaConditionWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaConditionDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaConditionDataSet), CLng(fillByRow("ConditionID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the location of the eaAsset from the eaLocation selection list: the row
    ''' picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaLocationLocationID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaLocationSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaLocation that fillByRow's "LocationID" names: its row when the form
    ''' closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaLocationLocationID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaLocationWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaLocationWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaLocationDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaLocationDataSet), CLng(fillByRow("LocationID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the maintenance of the eaAsset from the eaMaintenance selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaMaintenanceMaintenanceID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaMaintenanceSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMaintenanceSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaMaintenance that fillByRow's "MaintenanceID" names: its row when the
    ''' form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaMaintenanceMaintenanceID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaMaintenanceWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMaintenanceWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaMaintenanceDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaMaintenanceDataSet), CLng(fillByRow("MaintenanceID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the department of the eaAsset from the xDepartment selection list: the
    ''' row picked, Nothing when none is.
    ''' </summary>
    Public Function SelectxDepartmentDepartmentID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.xDepartmentSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xDepartmentSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the xDepartment that fillByRow's "DepartmentID" names: its row when the
    ''' form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShowxDepartmentDepartmentID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.xDepartmentWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xDepartmentWorkItem)()
        ZenlaRix.DataAdapterFactory.GetxDepartmentDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.xDepartmentDataSet), CLng(fillByRow("DepartmentID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens a new eaAssetAttachment for the eaAsset in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaAssetAttachment(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaAssetAttachmentWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetAttachmentWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaAssetAttachment records of the eaAsset in row (FillByAssetID).
    ''' </summary>
    Public Sub VieweaAssetAttachment(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaAssetAttachmentSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaAssetAttachmentSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Opens a new eaDepreciation for the eaAsset in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaDepreciation(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaDepreciationWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaDepreciation records of the eaAsset in row (FillByAssetID).
    ''' </summary>
    Public Sub VieweaDepreciation(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaDepreciationSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaDepreciationSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Opens a new eaMissingStock for the eaAsset in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaMissingStock(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaMissingStockWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMissingStockWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaMissingStock records of the eaAsset in row (FillByAssetID).
    ''' </summary>
    Public Sub VieweaMissingStock(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaMissingStockSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaMissingStockSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Opens a new eaTransaction for the eaAsset in row, whose keys the new record takes.
    ''' </summary>
    Public Sub NeweaTransaction(ByVal row As System.Data.DataRow)

        Dim newWorkItem As NetAdvantage.WorkItems.eaTransactionWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionWorkItem)()
        newWorkItem.RootForm.Show(DeklaritMode.Insert, row, False)
        newWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

    ''' <summary>
    ''' Browses the eaTransaction records of the eaAsset in row (FillByAssetID).
    ''' </summary>
    Public Sub VieweaTransaction(ByVal row As System.Data.DataRow)

        Dim listWorkItem As NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionSelectionListWorkItem)()
        listWorkItem.ShowModal(False, "FillByAssetID", row)
        listWorkItem.Terminate()
        WorkItem.Activate()

    End Sub

#End Region

End Class
End Namespace
