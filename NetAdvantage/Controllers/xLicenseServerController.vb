' Form controller for the license server record, with no link or lookup methods. The typed dataset
' is kept in State under "InstanceDataSet", DoUpdate saves it through the license server adapter,
' and the form definition is read from the typed work item.
Imports System.Data
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports NetAdvantage.WorkItems

Namespace Controllers
Public Class xLicenseServerController : Inherits FormControllerBase

#Region "Properties"

    ''' <summary>
    ''' Typed reference to dataset
    ''' </summary>
    Public Property DataSet() As ZenlaRix.xLicenseServerDataSet
        Get
            ' DoUpdate reads this slot, so the dataset must be stored here before an update.
            Return Me.State("InstanceDataSet")
        End Get
        Set(ByVal value As ZenlaRix.xLicenseServerDataSet)
            Me.State("InstanceDataSet") = value
        End Set
    End Property

    ''' <summary>
    ''' Strongly typed reference to the workitem
    ''' </summary>
    Public ReadOnly Property xLicenseServerWorkItem() As WorkItems.xLicenseServerWorkItem
        Get
            ' Throws at run time when the attached work item is not an xLicenseServerWorkItem.
            Return Me.WorkItem
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Sub DoUpdate()
        ' A single adapter Update call with the dataset currently in State.
        DataAdapterFactory.GetxLicenseServerDataAdapter().Update(Me.DataSet)
    End Sub

#End Region

#Region "Definitions"

    Public ReadOnly Property xLicenseServerFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return xLicenseServerWorkItem.xLicenseServer
        End Get
    End Property

#End Region

End Class
End Namespace
