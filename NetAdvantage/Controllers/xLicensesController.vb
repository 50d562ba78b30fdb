' Form controller for a licenses record, with no link methods. Its typed dataset lives in State
' under "InstanceDataSet", DoUpdate saves it through the licenses adapter, and the form definition
' is taken from the typed work item. The dataset must be stored before DoUpdate runs.
Imports System.Data
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports NetAdvantage.WorkItems

Namespace Controllers
Public Class xLicensesController : Inherits FormControllerBase

#Region "Properties"

    ''' <summary>
    ''' Typed reference to dataset
    ''' </summary>
    Public Property DataSet() As ZenlaRix.xLicensesDataSet
        Get
            ' This is the same State slot that DoUpdate saves from.
            Return Me.State("InstanceDataSet")
        End Get
        Set(ByVal value As ZenlaRix.xLicensesDataSet)
            Me.State("InstanceDataSet") = value
        End Set
    End Property

    ''' <summary>
    ''' Strongly typed reference to the workitem
    ''' </summary>
    Public ReadOnly Property xLicensesWorkItem() As WorkItems.xLicensesWorkItem
        Get
            ' Fails at run time if the controller's work item is not an xLicensesWorkItem.
            Return Me.WorkItem
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Sub DoUpdate()
        ' Saves the dataset last stored in State, in a single adapter call.
        DataAdapterFactory.GetxLicensesDataAdapter().Update(Me.DataSet)
    End Sub

#End Region

#Region "Definitions"

    Public ReadOnly Property xLicensesFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return xLicensesWorkItem.xLicenses
        End Get
    End Property

#End Region

End Class
End Namespace
