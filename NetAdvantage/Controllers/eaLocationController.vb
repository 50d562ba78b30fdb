' Backs the edit form for a location record. Its typed dataset is kept in State and saved by
' DoUpdate. It offers a pick-list and an edit dialog for the related Site, plus insert and list
' actions for the Asset and Discrepancy records tied to this location. Every helper follows one
' pattern: add a child work item here, run it modally, terminate it, then call Activate so this
' work item is current again.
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
    Public Class eaLocationController
        Inherits FormControllerBase

        ''' <summary>
        ''' The dataset is stored in State under "InstanceDataSet". Set must run before the getter
        ''' or DoUpdate can find it.
        ''' </summary>
        Public Overloads Property DataSet() As eaLocationDataSet
            Get
                Return CType(State("InstanceDataSet"), eaLocationDataSet)
            End Get
            Set(ByVal Value As eaLocationDataSet)
                State("InstanceDataSet") = Value
            End Set
        End Property

        Public ReadOnly Property eaLocationWorkItem() As eaLocationWorkItem
            Get
                Return CType(WorkItem, eaLocationWorkItem)
            End Get
        End Property

        ''' <summary>
        ''' Writes every pending change in the stored dataset back through the location adapter.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            DataAdapterFactory.GeteaLocationDataAdapter.Update(DataSet)
        End Sub

        Public ReadOnly Property eaLocationFormDefinition() As FormDefinition
            Get
                Return eaLocationWorkItem.eaLocation
            End Get
        End Property


        ''' <summary>
        ''' Shows the Site selection list in pick mode (True). The caller chooses the fill method
        ''' and filter row. The chosen row is read before Terminate, because the list's work item is
        ''' disposed of afterwards.
        ''' </summary>
        Public Function SelecteaSiteSiteID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim listWorkItem As eaSiteSelectionListWorkItem = WorkItem.Items.AddNew(Of eaSiteSelectionListWorkItem)()
            Dim selectedRow As DataRow = listWorkItem.ShowModal(True, fillMethod, fillByRow)
            listWorkItem.Terminate()
            WorkItem.Activate()
            Return selectedRow
        End Function

        ''' <summary>
        ''' Loads the Site whose key is fillByRow("SiteID") before showing the form in update mode,
        ''' so the form opens on that record. Only an OK result returns row 0 of the root table.
        ''' Cancel returns Nothing, and the caller must handle that.
        ''' </summary>
        Public Function ShoweaSiteSiteID(ByVal fillByRow As DataRow) As DataRow
            Dim w As eaSiteWorkItem = WorkItem.Items.AddNew(Of eaSiteWorkItem)()
            DataAdapterFactory.GeteaSiteDataAdapter().Fill(w.DataSet, fillByRow("SiteID"))
            Dim selectedRow As DataRow = Nothing
            If w.RootForm.Show(DeklaritMode.Update, fillByRow, False) = DialogResult.OK Then _
                selectedRow = DataSetUtil.GetRootTable(w.DataSet).Rows(0)
            w.Terminate()
            WorkItem.Activate()
            Return selectedRow
        End Function


        ''' <summary>
        ''' Opens an Asset form in insert mode with this location row passed in, then returns
        ''' control here.
        ''' </summary>
        Public Sub NeweaAsset(ByVal row As DataRow)
            Dim w As eaAssetWorkItem = WorkItem.Items.AddNew(Of eaAssetWorkItem)()
            w.RootForm.Show(DeklaritMode.insert, row, False)
            w.Terminate()
            WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists assets through "FillByLocationID", keyed by this row, in view-only mode (False).
        ''' </summary>
        Public Sub VieweaAsset(ByVal row As DataRow)
            Dim listWorkItem As eaAssetSelectionListWorkItem = WorkItem.Items.AddNew(Of eaAssetSelectionListWorkItem)()
            listWorkItem.ShowModal(False, "FillByLocationID", row)
            listWorkItem.Terminate()
            WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Opens a Discrepancy form in insert mode with this location row, then reactivates this
        ''' work item.
        ''' </summary>
        Public Sub NeweaDiscrepancy(ByVal row As DataRow)
            Dim w As eaDiscrepancyWorkItem = WorkItem.Items.AddNew(Of eaDiscrepancyWorkItem)()
            w.RootForm.Show(DeklaritMode.insert, row, False)
            w.Terminate()
            WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Lists discrepancies for this location through "FillByLocationID". Any returned row is
        ''' discarded.
        ''' </summary>
        Public Sub VieweaDiscrepancy(ByVal row As DataRow)
            Dim listWorkItem As eaDiscrepancySelectionListWorkItem = WorkItem.Items.AddNew(Of eaDiscrepancySelectionListWorkItem)()
            listWorkItem.ShowModal(False, "FillByLocationID", row)
            listWorkItem.Terminate()
            WorkItem.Activate()
        End Sub

    End Class
End Namespace
