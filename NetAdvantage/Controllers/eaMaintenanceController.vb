' Backs the edit form for a maintenance record. Its dataset is kept in State and saved by
' DoUpdate. It offers a pick-list and an edit dialog for the related MaintenanceOccurs record,
' plus insert and list actions for assets tied to this maintenance. Each helper runs a child work
' item modally, terminates it, then calls Activate to return focus here.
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
    Public Class eaMaintenanceController
        Inherits FormControllerBase

        ''' <summary>
        ''' Stored in State under "InstanceDataSet". It must be set before DoUpdate runs.
        ''' </summary>
        Public Overloads Property DataSet() As eaMaintenanceDataSet
            Get
                Return CType(State("InstanceDataSet"), eaMaintenanceDataSet)
            End Get
            Set(ByVal Value As eaMaintenanceDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaMaintenanceWorkItem() As eaMaintenanceWorkItem
            Get
                Return CType(WorkItem, eaMaintenanceWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Saves all pending changes in the stored dataset through the maintenance adapter.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaMaintenanceDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property eaMaintenanceFormDefinition() As FormDefinition
            Get
                Return eaMaintenanceWorkItem.eaMaintenance
            End Get
        End Property


        ''' <summary>
        ''' Runs the MaintenanceOccurs list in pick mode (True). The selected row is captured before
        ''' Terminate and returned to the caller.
        ''' </summary>
        Public Function SelecteaMaintenanceOccursMaintenanceOccursID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim listWorkItem As eaMaintenanceOccursSelectionListWorkItem = WorkItem.Items.AddNew(Of eaMaintenanceOccursSelectionListWorkItem)()
            Dim selectedRow As DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
            listWorkItem.Terminate()
            WorkItem.Activate()
            Return selectedRow
        End Function

        ''' <summary>
        ''' Fills the child dataset by fillByRow("MaintenanceOccursID") before showing it in update
        ''' mode. Only OK yields row 0 of the root table; any other result returns Nothing.
        ''' </summary>
        Public Function ShoweaMaintenanceOccursMaintenanceOccursID(ByVal fillByRow As DataRow) As DataRow
            Dim w As eaMaintenanceOccursWorkItem = WorkItem.Items.AddNew(Of eaMaintenanceOccursWorkItem)()
            DataAdapterFactory.GeteaMaintenanceOccursDataAdapter().Fill(w.DataSet, fillByRow("MaintenanceOccursID"))
            Dim selectedRow As DataRow = Nothing
            If w.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then _
                selectedRow = DataSetUtil.GetRootTable(w.DataSet).Rows(0)
            w.Terminate()
            WorkItem.Activate()
            Return selectedRow
        End Function


        ''' <summary>
        ''' Opens an Asset form in insert mode with this maintenance row, then gives focus back
        ''' here.
        ''' </summary>
        Public Sub NeweaAsset(ByVal row As DataRow)
            Dim w As eaAssetWorkItem = WorkItem.Items.AddNew(Of eaAssetWorkItem)()
            w.RootForm.Show(DeklaritMode.insert, row, False)
            w.Terminate()
            WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists assets through "FillByMaintenanceID", keyed by this row, without picking.
        ''' </summary>
        Public Sub VieweaAsset(ByVal row As DataRow)
            Dim listWorkItem As eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of eaAssetSelectionListWorkItem)()
            listWorkItem.ShowModal(False, "FillByMaintenanceID", row)
            listWorkItem.Terminate()
            WorkItem.Activate()
        End Sub


    End Class
End Namespace
