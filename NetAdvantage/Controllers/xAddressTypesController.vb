' Form controller for a single address-type record: the record's dataset is kept in the
' controller's State under "InstanceDataSet", DoUpdate writes its changes back through an adapter
' from DataAdapterFactory, and the form definition is read from the activated work item. The two
' public methods let the form open address records tied to a given row, either as a new-address
' form in add mode or as a browse list filled by "FillByAddressTypeID". Both add a child work
' item, show it, terminate it and then re-activate this controller's work item, in that order.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    Public Class xAddressTypesController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Backed by State rather than a field, so anything sharing this controller's State sees
        ''' the same dataset; the getter returns Nothing when the entry is Nothing and throws
        ''' InvalidCastException if another type was stored under the key.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xAddressTypesDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xAddressTypesDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xAddressTypesDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

#Region " Activated WorkItem typed for use by this Controller "

        Public ReadOnly Property xAddressTypesWorkItem() As xAddressTypesWorkItem
            Get
                Return DirectCast(Me.WorkItem, xAddressTypesWorkItem)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' A new adapter is fetched on each call and given the whole State dataset, so DataSet must
        ''' be set before this runs.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xAddressTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressTypesDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

#Region " Exist data elsewhere, accessed by this Controller and the SmartPart "

        Public ReadOnly Property xAddressTypesFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return Me.xAddressTypesWorkItem.xAddressTypes
            End Get
        End Property

#End Region

#Region " Must be publicly callable: receives requests from SmartParts in this WorkItem "

        ''' <summary>
        ''' The caller's row is passed to the add-mode form; the child is terminated as soon as Show
        ''' returns and Activate hands control back to this work item.
        ''' </summary>
        Public Sub NewxAddresses(ByVal row As DataRow)
            Dim workItemNew As xAddressesWorkItem = Me.WorkItem.Items.AddNew(Of xAddressesWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Passes False and ignores what ShowModal returns, unlike the Select methods elsewhere
        ''' that pass True and return the chosen row; the list is filled through
        ''' "FillByAddressTypeID" from the given row.
        ''' </summary>
        Public Sub ViewxAddresses(ByVal row As DataRow)
            Dim workItemSelect As xAddressesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xAddressesSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByAddressTypeID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

#End Region


    End Class
End Namespace
