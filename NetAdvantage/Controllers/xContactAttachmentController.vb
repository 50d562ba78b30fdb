Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
        ''' Form controller for one contact attachment record. It opens lookups for
        ''' xContactAttachmentType, xContacts.
    ''' </summary>
    Public Class xContactAttachmentController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Kept in the controller State under "InstanceDataSet", shared with the form work item.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xContactAttachmentDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xContactAttachmentDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xContactAttachmentDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Saves every pending change in DataSet through an adapter from the factory.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xContactAttachmentDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

#Region " Must be publicly callable: receives requests from SmartParts in this WorkItem "

        ''' <summary>
        ''' Opens a modal selection list of xContactAttachmentType, filtered by fillMethod and fillByRow, and returns
        ''' whatever row ShowModal hands back (Nothing when the user cancels).
        ''' </summary>
        Public Function SelectxContactAttachmentTypeAttachmentTypeID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxContactAttachmentTypeSelectionList As xContactAttachmentTypeSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentTypeSelectionListWorkItem)
            SelectxContactAttachmentTypeAttachmentTypeID = workItemxContactAttachmentTypeSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxContactAttachmentTypeSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens the xContactAttachmentType record named by fillByRow("AttachmentTypeID"). It returns the row on OK and Nothing
        ''' otherwise.
        ''' </summary>
        Public Function ShowxContactAttachmentTypeAttachmentTypeID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxContactAttachmentType As xContactAttachmentTypeWorkItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentTypeWorkItem)
            Dim adapterxContactAttachmentType As ZenlaRix.xContactAttachmentTypeDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentTypeDataAdapter
            adapterxContactAttachmentType.Fill(workItemxContactAttachmentType.DataSet, CType(fillByRow("AttachmentTypeID"), Long))
            ShowxContactAttachmentTypeAttachmentTypeID = Nothing
            If workItemxContactAttachmentType.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxContactAttachmentTypeAttachmentTypeID = DataSetUtil.GetRootTable(workItemxContactAttachmentType.DataSet).Rows(0)
            End If
            workItemxContactAttachmentType.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens a modal selection list of xContacts, filtered by fillMethod and fillByRow, and returns
        ''' whatever row ShowModal hands back (Nothing when the user cancels).
        ''' </summary>
        Public Function SelectxContactsContactID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxContactsSelectionList As xContactsSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xContactsSelectionListWorkItem)
            SelectxContactsContactID = workItemxContactsSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxContactsSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens the xContacts record named by fillByRow("ContactID"). It returns the row on OK and Nothing
        ''' otherwise.
        ''' </summary>
        Public Function ShowxContactsContactID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxContacts As xContactsWorkItem = Me.WorkItem.Items.AddNew(Of xContactsWorkItem)
            Dim adapterxContacts As ZenlaRix.xContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactsDataAdapter
            adapterxContacts.Fill(workItemxContacts.DataSet, CType(fillByRow("ContactID"), Long))
            ShowxContactsContactID = Nothing
            If workItemxContacts.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxContactsContactID = DataSetUtil.GetRootTable(workItemxContacts.DataSet).Rows(0)
            End If
            workItemxContacts.Terminate()
            Me.WorkItem.Activate()
        End Function

#End Region

    End Class
End Namespace
