' Backs the edit form for a mobile audit record. The typed dataset is held in State, DoUpdate
' saves it through the mobile audit adapter, and the form definition comes from the owning work
' item.
Option Strict Off
Option Explicit On

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports Deklarit.Practices.CompositeUI.Services
Imports System.Data
Imports System.Windows.Forms
Imports ZenlaRix
Imports DeKlarit.Win.Helper
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.WorkItems
Imports Deklarit.Resources
Imports Microsoft.Practices.CompositeUI


Namespace Controllers
    Public Class eaMobileAuditController
        Inherits FormControllerBase

        ''' <summary>
        ''' Get and set share the State key "InstanceDataSet". Set it before DoUpdate runs.
        ''' </summary>
        Public Overloads Property DataSet() As eaMobileAuditDataSet
            Get
                Return CType(State("InstanceDataSet"), eaMobileAuditDataSet)
            End Get
            Set(ByVal Value As eaMobileAuditDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaMobileAuditWorkItem() As eaMobileAuditWorkItem
            Get
                Return CType(WorkItem, eaMobileAuditWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Writes every pending change in the stored dataset through the adapter in one call.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaMobileAuditDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property eaMobileAuditFormDefinition() As FormDefinition
            Get
                Return eaMobileAuditWorkItem.eaMobileAudit
            End Get
        End Property


    End Class
End Namespace
