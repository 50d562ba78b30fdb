' Form controller for a postcode record. The typed dataset is kept in State under
' "InstanceDataSet", saved through the postcodes adapter, and paired with the work item's form
' definition. Two link methods open address screens for a postcode row: a new-record form and a
' modal selection list filled through "FillByPostcodeID". Each runs in a child work item that is
' terminated once the window returns, and then this work item is activated again.
Imports System.Data
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports NetAdvantage.WorkItems

Namespace Controllers
Public Class xPostcodesController : Inherits FormControllerBase

#Region "Properties"

    ''' <summary>
    ''' Typed reference to dataset
    ''' </summary>
    Public Property DataSet() As ZenlaRix.xPostcodesDataSet
        Get
            ' DoUpdate reads this key through the property, so the dataset must be stored before
            ' an update.
            Return Me.State("InstanceDataSet")
        End Get
        Set(ByVal value As ZenlaRix.xPostcodesDataSet)
            Me.State("InstanceDataSet") = value
        End Set
    End Property

    ''' <summary>
    ''' Strongly typed reference to the workitem
    ''' </summary>
    Public ReadOnly Property xPostcodesWorkItem() As WorkItems.xPostcodesWorkItem
        Get
            ' Throws at run time if the attached work item is of another type.
            Return Me.WorkItem
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Sub DoUpdate()
        DataAdapterFactory.GetxPostcodesDataAdapter().Update(Me.DataSet)
    End Sub

#End Region

#Region "Definitions"

    Public ReadOnly Property xPostcodesFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return xPostcodesWorkItem.xPostcodes
        End Get
    End Property

#End Region

#Region "Links Methods"

    Public Sub NewxAddresses(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.xAddressesWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xAddressesWorkItem)
        ' The call returns once the form closes, so the child can be terminated right after.
        wi.RootForm.Show(DeklaritMode.[New], row, False)
        wi.Terminate()
        ' Returns activation to this work item after the child is gone.
        Me.WorkItem.Activate()
    End Sub
    Public Sub ViewxAddresses(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.xAddressesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xAddressesSelectionListWorkItem)
        ' The returned row is discarded. The list is only filled by postcode and shown modally.
        wi.ShowModal(False, "FillByPostcodeID", row)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub

#End Region

End Class
End Namespace
