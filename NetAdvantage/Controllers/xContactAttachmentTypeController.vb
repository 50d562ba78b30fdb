Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
        ''' Form controller for one contact attachment type record. It creates or lists the
        ''' related eaAssetAttachment, xContactAttachment records.
    ''' </summary>
    Public Class xContactAttachmentTypeController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Kept in the controller State under "InstanceDataSet", shared with the form work item.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xContactAttachmentTypeDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xContactAttachmentTypeDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xContactAttachmentTypeDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Saves every pending change in DataSet through an adapter from the factory.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xContactAttachmentTypeDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentTypeDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

#Region " Must be publicly callable: receives requests from SmartParts in this WorkItem "

        ''' <summary>
        ''' Opens a new eaAssetAttachment form seeded from row, whose keys the new record takes.
        ''' </summary>
        Public Sub NeweaAssetAttachment(ByVal row As DataRow)
            Dim workItemNew As eaAssetAttachmentWorkItem = Me.WorkItem.Items.AddNew(Of eaAssetAttachmentWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists the eaAssetAttachment records filled by "FillByAttachmentTypeID" with row as the filter source.
        ''' </summary>
        Public Sub VieweaAssetAttachment(ByVal row As DataRow)
            Dim workItemSelect As eaAssetAttachmentSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of eaAssetAttachmentSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByAttachmentTypeID", row)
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
        ''' Lists the xContactAttachment records filled by "FillByAttachmentTypeID" with row as the filter source.
        ''' </summary>
        Public Sub ViewxContactAttachment(ByVal row As DataRow)
            Dim workItemSelect As xContactAttachmentSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByAttachmentTypeID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

#End Region

    End Class
End Namespace
