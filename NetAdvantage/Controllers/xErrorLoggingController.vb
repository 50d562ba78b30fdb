' Form controller for an error log record. It stores its typed dataset in State, saves it through
' the error logging adapter, and exposes the form definition. Two lookup helpers deal with users.
' SelectxUsersUserID opens a modal user selection list and returns the row it yields.
' ShowxUsersUserID loads a user by UserID and opens the user form for change, returning a row only
' on OK. Both use a temporary child work item that is terminated before this work item is
' activated again.
Imports System.Data
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports NetAdvantage.WorkItems

Namespace Controllers
Public Class xErrorLoggingController : Inherits FormControllerBase

#Region "Properties"

    ''' <summary>
    ''' Typed reference to dataset
    ''' </summary>
    Public Property DataSet() As ZenlaRix.xErrorLoggingDataSet
        Get
            ' DoUpdate saves whatever dataset is stored under this key.
            Return Me.State("InstanceDataSet")
        End Get
        Set(ByVal value As ZenlaRix.xErrorLoggingDataSet)
            Me.State("InstanceDataSet") = value
        End Set
    End Property

    ''' <summary>
    ''' Strongly typed reference to the workitem
    ''' </summary>
    Public ReadOnly Property xErrorLoggingWorkItem() As WorkItems.xErrorLoggingWorkItem
        Get
            Return Me.WorkItem
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Sub DoUpdate()
        DataAdapterFactory.GetxErrorLoggingDataAdapter().Update(Me.DataSet)
    End Sub

#End Region

#Region "Definitions"

    Public ReadOnly Property xErrorLoggingFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return xErrorLoggingWorkItem.xErrorLogging
        End Get
    End Property

#End Region

#Region "Lookup methods"

    Public Function SelectxUsersUserID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
        Dim wi As WorkItems.xUsersSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xUsersSelectionListWorkItem)
        ' The caller chooses the fill method name. The result is captured before Terminate so it
        ' can still be returned after the child is gone.
        Dim res As DataRow = wi.ShowModal(True, fillMethod, fillByRow)
        wi.Terminate()
        Me.WorkItem.Activate()
        Return res
    End Function
    Public Function ShowxUsersUserID(ByVal fillByRow As DataRow) As DataRow
        Dim wi As WorkItems.xUsersWorkItem = Me.WorkItem.Items.AddNew(Of WorkItems.xUsersWorkItem)
        ' Loads the user into the child's own dataset before the form is shown. fillByRow must
        ' hold a numeric "UserID"; for example, 15 loads user 15.
        DataAdapterFactory.GetxUsersDataAdapter().Fill(CType(wi.DataSet, ZenlaRix.xUsersDataSet), CLng(fillByRow("UserID")))
        Dim r As DataRow = Nothing
        ' Change mode edits the loaded user. Any dialog result other than OK leaves r as Nothing.
        If wi.RootForm.Show(DeklaritMode.Change, fillByRow, False) = System.Windows.Forms.DialogResult.OK Then
            ' Takes the first row of the root table, which assumes the fill above found the user.
            r = DataSetUtil.GetRootTable(wi.DataSet).Rows(0)
        End If
        ' Terminate runs on both paths, after the row reference has been taken.
        wi.Terminate()
        Me.WorkItem.Activate()
        Return r
    End Function

#End Region

End Class
End Namespace
