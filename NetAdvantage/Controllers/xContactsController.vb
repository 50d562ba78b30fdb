Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
        ''' Form controller for one contact record. It opens lookups for xSalutation,
        ''' xCompanies, xDepartment. It creates or lists the related eaMobileCheckOut,
        ''' eaMobileMaintenance, eaTransaction, xContactAttachment records.
    ''' </summary>
    Public Class xContactsController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Kept in the controller State under "InstanceDataSet", shared with the form work item.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xContactsDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xContactsDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xContactsDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Saves every pending change in DataSet through an adapter from the factory.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactsDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

#Region " Must be publicly callable: receives requests from SmartParts in this WorkItem "

        ''' <summary>
        ''' Opens a modal selection list of xSalutation, filtered by fillMethod and fillByRow, and returns
        ''' whatever row ShowModal hands back (Nothing when the user cancels).
        ''' </summary>
        Public Function SelectxSalutationSalutationID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxSalutationSelectionList As xSalutationSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xSalutationSelectionListWorkItem)
            SelectxSalutationSalutationID = workItemxSalutationSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxSalutationSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens a modal selection list of xCompanies, filtered by fillMethod and fillByRow, and returns
        ''' whatever row ShowModal hands back (Nothing when the user cancels).
        ''' </summary>
        Public Function SelectxCompaniesCompanyID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCompaniesSelectionList As xCompaniesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xCompaniesSelectionListWorkItem)
            SelectxCompaniesCompanyID = workItemxCompaniesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxCompaniesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens a modal selection list of xDepartment, filtered by fillMethod and fillByRow, and returns
        ''' whatever row ShowModal hands back (Nothing when the user cancels).
        ''' </summary>
        Public Function SelectxDepartmentDepartmentID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxDepartmentSelectionList As xDepartmentSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xDepartmentSelectionListWorkItem)
            SelectxDepartmentDepartmentID = workItemxDepartmentSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxDepartmentSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens a new eaMobileCheckOut form seeded from row, whose keys the new record takes.
        ''' </summary>
        Public Sub NeweaMobileCheckOut(ByVal row As DataRow)
            Dim workItemNew As eaMobileCheckOutWorkItem = Me.WorkItem.Items.AddNew(Of eaMobileCheckOutWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists the eaMobileCheckOut records filled by "FillByContactID" with row as the filter source.
        ''' </summary>
        Public Sub VieweaMobileCheckOut(ByVal row As DataRow)
            Dim workItemSelect As eaMobileCheckOutSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of eaMobileCheckOutSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByContactID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Opens a new eaMobileMaintenance form seeded from row, whose keys the new record takes.
        ''' </summary>
        Public Sub NeweaMobileMaintenance(ByVal row As DataRow)
            Dim workItemNew As eaMobileMaintenanceWorkItem = Me.WorkItem.Items.AddNew(Of eaMobileMaintenanceWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists the eaMobileMaintenance records filled by "FillByContactID" with row as the filter source.
        ''' </summary>
        Public Sub VieweaMobileMaintenance(ByVal row As DataRow)
            Dim workItemSelect As eaMobileMaintenanceSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of eaMobileMaintenanceSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByContactID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Opens a new eaTransaction form seeded from row, whose keys the new record takes.
        ''' </summary>
        Public Sub NeweaTransaction(ByVal row As DataRow)
            Dim workItemNew As eaTransactionWorkItem = Me.WorkItem.Items.AddNew(Of eaTransactionWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists the eaTransaction records filled by "FillByContactID" with row as the filter source.
        ''' </summary>
        Public Sub VieweaTransaction(ByVal row As DataRow)
            Dim workItemSelect As eaTransactionSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of eaTransactionSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByContactID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Opens a new xContactAttachment form seeded from row, whose keys the new record takes.
        ''' </summary>
        Public Sub NewxContactAttachment(ByVal row As DataRow)
            Dim workItemNew As xContactAttachmentWorkItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists the xContactAttachment records filled by "FillByContactID" with row as the filter source.
        ''' </summary>
        Public Sub ViewxContactAttachment(ByVal row As DataRow)
            Dim workItemSelect As xContactAttachmentSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByContactID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

#End Region

    End Class
End Namespace
