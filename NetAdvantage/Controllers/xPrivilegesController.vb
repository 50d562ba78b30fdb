' Form controller for a privilege record. It stores its typed dataset in State under
' "InstanceDataSet", saves it through the privileges adapter, and exposes the form definition. Two
' link methods open user screens for a privilege row: a new user form and a modal user selection
' list filled through "FillByPrivilegeID". Each uses a child work item that is terminated after
' the window returns, and then this work item is activated again.
Imports System.Data
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports NetAdvantage.WorkItems

Namespace Controllers
Public Class xPrivilegesController : Inherits FormControllerBase

#Region "Properties"

    ''' <summary>
    ''' Typed reference to dataset
    ''' </summary>
    Public Property DataSet() As ZenlaRix.xPrivilegesDataSet
        Get
            ' DoUpdate saves whatever dataset is stored under this key.
            Return Me.State("InstanceDataSet")
        End Get
        Set(ByVal value As ZenlaRix.xPrivilegesDataSet)
            Me.State("InstanceDataSet") = value
        End Set
    End Property

    ''' <summary>
    ''' Strongly typed reference to the workitem
    ''' </summary>
    Public ReadOnly Property xPrivilegesWorkItem() As WorkItems.xPrivilegesWorkItem
        Get
            ' Fails at run time when the attached work item is not an xPrivilegesWorkItem.
            Return Me.WorkItem
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Sub DoUpdate()
        DataAdapterFactory.GetxPrivilegesDataAdapter().Update(Me.DataSet)
    End Sub

#End Region

#Region "Definitions"

    Public ReadOnly Property xPrivilegesFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return xPrivilegesWorkItem.xPrivileges
        End Get
    End Property

#End Region

#Region "Links Methods"

    Public Sub NewxUsers(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.xUsersWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xUsersWorkItem)
        ' The privilege row is passed to the new user form. The form has closed by the time Show
        ' returns, so Terminate follows directly.
        wi.RootForm.Show(DeklaritMode.[New], row, False)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub
    Public Sub ViewxUsers(ByVal row As System.Data.DataRow)
        Dim wi As WorkItems.xUsersSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xUsersSelectionListWorkItem)
        ' The returned row is discarded. The list is only filled by privilege and shown modally.
        wi.ShowModal(False, "FillByPrivilegeID", row)
        wi.Terminate()
        Me.WorkItem.Activate()
    End Sub

#End Region

End Class
End Namespace
