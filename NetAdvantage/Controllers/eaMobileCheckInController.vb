' Backs the edit form for a mobile check-in record. Its typed dataset is held in State, DoUpdate
' saves it through the check-in adapter, and the form definition is read from the owning work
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
    Public Class eaMobileCheckInController
        Inherits FormControllerBase

        ''' <summary>
        ''' Stored in State under "InstanceDataSet", so it lasts as long as the work item. It must
        ''' be set before DoUpdate.
        ''' </summary>
        Public Overloads Property DataSet() As eaMobileCheckInDataSet
            Get
                Return CType(State("InstanceDataSet"), eaMobileCheckInDataSet)
            End Get
            Set(ByVal Value As eaMobileCheckInDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaMobileCheckInWorkItem() As eaMobileCheckInWorkItem
            Get
                Return CType(WorkItem, eaMobileCheckInWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Saves all pending inserts, edits and deletes in the stored dataset through the check-in
        ''' adapter.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaMobileCheckInDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property eaMobileCheckInFormDefinition() As FormDefinition
            Get
                Return eaMobileCheckInWorkItem.eaMobileCheckIn
            End Get
        End Property


    End Class
End Namespace
