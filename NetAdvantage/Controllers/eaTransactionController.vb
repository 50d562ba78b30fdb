Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaTransaction record. It saves the record through the eaTransaction
''' data adapter, picks or opens its asset, reason, transaction type, contact and user.
''' </summary>
Public Class eaTransactionController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaTransactionDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaTransactionDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaTransactionDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaTransaction adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaTransactionDataAdapter.Update(DataSet)
    End Sub

#End Region

#Region " NetAdvantage Methods "

    ''' <summary>
    ''' Lets the user pick the asset of the eaTransaction from the eaAsset selection list: the row
    ''' picked, Nothing when none is.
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
    ''' Lets the user pick the reason of the eaTransaction from the eaReason selection list: the row
    ''' picked, Nothing when none is.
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

    ''' <summary>
    ''' Lets the user pick the transaction type of the eaTransaction from the eaTransactionTypes
    ''' selection list: the row picked, Nothing when none is.
    ''' </summary>
    Public Function SelecteaTransactionTypesTransactionTypeID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.eaTransactionTypesSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionTypesSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the eaTransactionTypes that fillByRow's "TransactionTypeID" names: its row
    ''' when the form closes with OK, else Nothing.
    ''' </summary>
    Public Function ShoweaTransactionTypesTransactionTypeID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.eaTransactionTypesWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.eaTransactionTypesWorkItem)()
        ZenlaRix.DataAdapterFactory.GeteaTransactionTypesDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.eaTransactionTypesDataSet), CLng(fillByRow("TransactionTypeID")))

        Dim return_row As System.Data.DataRow = Nothing
        If childWorkItem.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then
            return_row = DataSetUtil.GetRootTable(childWorkItem.DataSet).Rows(0)
        End If

        childWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Lets the user pick the contact of the eaTransaction from the xContacts selection list: the
    ''' row picked, Nothing when none is.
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

    ''' <summary>
    ''' Lets the user pick the user of the eaTransaction from the xUsers selection list: the row
    ''' picked, Nothing when none is.
    ''' </summary>
    Public Function SelectxUsersUserID(ByVal fillMethod As String, ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim listWorkItem As NetAdvantage.WorkItems.xUsersSelectionListWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xUsersSelectionListWorkItem)()
        Dim return_row As System.Data.DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
        listWorkItem.Terminate()
        WorkItem.Activate()
        Return return_row

    End Function

    ''' <summary>
    ''' Opens in its form the xUsers that fillByRow's "UserID" names: its row when the form closes
    ''' with OK, else Nothing.
    ''' </summary>
    Public Function ShowxUsersUserID(ByVal fillByRow As System.Data.DataRow) As System.Data.DataRow

        Dim childWorkItem As NetAdvantage.WorkItems.xUsersWorkItem = WorkItem.Items.AddNew(Of NetAdvantage.WorkItems.xUsersWorkItem)()
        ZenlaRix.DataAdapterFactory.GetxUsersDataAdapter.Fill(CType(childWorkItem.DataSet, ZenlaRix.xUsersDataSet), CLng(fillByRow("UserID")))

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
