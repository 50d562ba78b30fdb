' Backs the edit form for a missing-stock record. Its dataset is kept in State and saved by
' DoUpdate. The only other helpers pick an Asset from a list, or open an Asset in an edit dialog
' and return its row. Both run the child work item to completion, terminate it, then reactivate
' this work item.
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
    Public Class eaMissingStockController
        Inherits FormControllerBase

        ''' <summary>
        ''' Held in State under "InstanceDataSet". It must be assigned before DoUpdate reads it.
        ''' </summary>
        Public Overloads Property DataSet() As eaMissingStockDataSet
            Get
                Return CType(State("InstanceDataSet"), eaMissingStockDataSet)
            End Get
            Set(ByVal Value As eaMissingStockDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaMissingStockWorkItem() As eaMissingStockWorkItem
            Get
                Return CType(WorkItem, eaMissingStockWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Sends all pending changes in the stored dataset through the missing-stock adapter.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaMissingStockDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property eaMissingStockFormDefinition() As FormDefinition
            Get
                Return eaMissingStockWorkItem.eaMissingStock
            End Get
        End Property


        ''' <summary>
        ''' Runs the Asset list in pick mode (True) with the caller's fill method and filter row.
        ''' The chosen row is read before Terminate disposes of the list.
        ''' </summary>
        Public Function SelecteaAssetAssetID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim listWorkItem As eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of eaAssetSelectionListWorkItem)()
            Dim selectedRow As DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
            listWorkItem.Terminate()
            WorkItem.Activate()
            Return selectedRow
        End Function

        ''' <summary>
        ''' Loads the asset keyed by fillByRow("AssetID") before opening the form in update mode. OK
        ''' returns row 0 of the root table, for example the asset just edited. Cancel returns
        ''' Nothing.
        ''' </summary>
        Public Function ShoweaAssetAssetID(ByVal fillByRow As DataRow) As DataRow
            Dim w As eaAssetWorkItem = WorkItem.Items.AddNew(Of eaAssetWorkItem)()
            DataAdapterFactory.GeteaAssetDataAdapter().Fill(w.DataSet, fillByRow("AssetID"))
            Dim selectedRow As DataRow = Nothing
            If w.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then _
                selectedRow = DataSetUtil.GetRootTable(w.DataSet).Rows(0)
            w.Terminate()
            WorkItem.Activate()
            Return selectedRow
        End Function


    End Class
End Namespace
