' Backs the edit form for a MaintenanceOccurs record. Its dataset is kept in State and saved by
' DoUpdate. Two helpers open a Maintenance form in insert mode or a Maintenance list filtered by
' this record. Each terminates the child work item and reactivates this one once it returns.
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
    Public Class eaMaintenanceOccursController
        Inherits FormControllerBase

        ''' <summary>
        ''' Get and set share the State entry "InstanceDataSet", so the dataset outlives individual
        ''' calls.
        ''' </summary>
        Public Overloads Property DataSet() As eaMaintenanceOccursDataSet
            Get
                Return CType(State("InstanceDataSet"), eaMaintenanceOccursDataSet)
            End Get
            Set(ByVal Value As eaMaintenanceOccursDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaMaintenanceOccursWorkItem() As eaMaintenanceOccursWorkItem
            Get
                Return CType(WorkItem, eaMaintenanceOccursWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Pushes pending changes in the stored dataset through the MaintenanceOccurs adapter.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaMaintenanceOccursDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property eaMaintenanceOccursFormDefinition() As FormDefinition
            Get
                Return eaMaintenanceOccursWorkItem.eaMaintenanceOccurs
            End Get
        End Property

        ''' <summary>
        ''' Opens a new Maintenance form with this row passed in. Terminate only runs after Show
        ''' returns.
        ''' </summary>
        Public Sub NeweaMaintenance(ByVal row As DataRow)
            Dim w As eaMaintenanceWorkItem = WorkItem.Items.AddNew(Of eaMaintenanceWorkItem)()
            w.RootForm.Show(DeklaritMode.insert, row, False)
            w.Terminate()
            WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists maintenance records through "FillByMaintenanceOccursID" in view-only mode (False).
        ''' </summary>
        Public Sub VieweaMaintenance(ByVal row As DataRow)
            Dim listWorkItem As eaMaintenanceSelectionListWorkItem = WorkItem.Items.AddNew(Of eaMaintenanceSelectionListWorkItem)()
            listWorkItem.ShowModal(False, "FillByMaintenanceOccursID", row)
            listWorkItem.Terminate()
            WorkItem.Activate()
        End Sub


    End Class
End Namespace
