' Backs the edit form for a single discrepancy status record. The record's typed dataset lives in
' the controller's State bag, and DoUpdate writes it back through the matching data adapter. The
' two navigation methods each add a child work item under this one and open a Discrepancy form or
' list seeded with the given row. Once that child returns, they terminate it and call Activate, so
' focus and commands go back to this work item.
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
    Public Class eaDiscrepancyStatusController
        Inherits FormControllerBase

        ''' <summary>
        ''' Get and set both use the State key "InstanceDataSet", so the dataset survives for the
        ''' life of the work item. The getter only casts what is stored there, so the setter must
        ''' run first with a matching dataset type.
        ''' </summary>
        Public Overloads Property DataSet() As eaDiscrepancyStatusDataSet
            Get
                Return CType(State("InstanceDataSet"), eaDiscrepancyStatusDataSet)
            End Get
            Set(ByVal Value As eaDiscrepancyStatusDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaDiscrepancyStatusWorkItem() As eaDiscrepancyStatusWorkItem
            Get
                Return CType(WorkItem, eaDiscrepancyStatusWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Sends all pending inserts, edits and deletes in the stored dataset through the adapter
        ''' in one call. It relies on DataSet already holding this form's data.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaDiscrepancyStatusDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property DiscrepancyStatusFormDefinition() As FormDefinition
            Get
                Return eaDiscrepancyStatusWorkItem.DiscrepancyStatus
            End Get
        End Property

        ''' <summary>
        ''' Opens a Discrepancy form in insert mode with the status row passed in. Terminate runs
        ''' only after Show returns, and Activate then makes this work item current again.
        ''' </summary>
        Public Sub NeweaDiscrepancy(ByVal row As DataRow)
            Dim w As eaDiscrepancyWorkItem = WorkItem.Items.AddNew(Of eaDiscrepancyWorkItem)()
            w.RootForm.Show(DeklaritMode.insert, row, False)
            w.Terminate()
            WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Opens the Discrepancy list through the fill method "FillByDiscrepancyStatusID", keyed by
        ''' the given row, so it shows only discrepancies for that status. The result of ShowModal
        ''' is ignored.
        ''' </summary>
        Public Sub VieweaDiscrepancy(ByVal row As DataRow)
            Dim listWorkItem As eaDiscrepancySelectionListWorkItem = WorkItem.Items.AddNew(Of eaDiscrepancySelectionListWorkItem)()
            listWorkItem.ShowModal(False, "FillByDiscrepancyStatusID", row)
            listWorkItem.Terminate()
            WorkItem.Activate()
        End Sub


    End Class
End Namespace
