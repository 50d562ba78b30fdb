' Form controller for a department record. It stores its typed dataset in State under
' "InstanceDataSet", saves it with the department adapter, and exposes the work item's form
' definition. Four link methods open asset and contact screens for a department row. The New
' methods show a fresh record form in a child work item, and the View methods show a modal
' selection list filled through "FillByDepartmentID". Each one terminates its child once the
' window returns and then activates this work item, so every call builds a new child rather than
' reusing one.
Imports System.Data
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports NetAdvantage.WorkItems

Namespace Controllers
Public Class xDepartmentController : Inherits FormControllerBase

#Region "Properties"

    ''' <summary>
    ''' Typed reference to dataset
    ''' </summary>
    Public Property DataSet() As ZenlaRix.xDepartmentDataSet
        Get
            ' DoUpdate reads this slot through the property, so an update saves whatever dataset
            ' was last stored under this key.
            Return Me.State("InstanceDataSet")
        End Get
        Set(ByVal value As ZenlaRix.xDepartmentDataSet)
            Me.State("InstanceDataSet") = value
        End Set
    End Property

    ''' <summary>
    ''' Strongly typed reference to the workitem
    ''' </summary>
    Public ReadOnly Property xDepartmentWorkItem() As WorkItems.xDepartmentWorkItem
        Get
            ' Fails at run time if the attached work item is of another type.
            Return Me.WorkItem
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Sub DoUpdate()
        DataAdapterFactory.GetxDepartmentDataAdapter().Update(Me.DataSet)
    End Sub

#End Region

#Region "Definitions"

    Public ReadOnly Property xDepartmentFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return xDepartmentWorkItem.xDepartment
        End Get
    End Property

#End Region

#Region "Links Methods"

    Public Sub NeweaAsset(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.eaAssetWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.eaAssetWorkItem)
        ' The department row is handed to the new asset form in New mode. The call returns only
        ' after the form closes, which is why Terminate can follow directly.
        wi.RootForm.Show(DeklaritMode.[New], row, False)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub
    Public Sub VieweaAsset(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.eaAssetSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.eaAssetSelectionListWorkItem)
        ' Nothing goes back to the caller. The asset list is filled by department and shown
        ' modally.
        wi.ShowModal(False, "FillByDepartmentID", row)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub
    Public Sub NewxContacts(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.xContactsWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xContactsWorkItem)
        ' Same steps as NeweaAsset, but for a contact form.
        wi.RootForm.Show(DeklaritMode.[New], row, False)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub
    Public Sub ViewxContacts(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.xContactsSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xContactsSelectionListWorkItem)
        ' The contacts list uses the same department fill method name as the asset list above.
        wi.ShowModal(False, "FillByDepartmentID", row)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub

#End Region

End Class
End Namespace
