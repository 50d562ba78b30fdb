' A Composite UI smart part that shows rows in a paged, read-only grid, either for picking one row
' (Browse mode) or for working with the list. The host sets WorkWithMode, FillMethod and
' FillByRow; setting the mode or the filter row rebuilds the title shown for the part. The
' injected controller's work item is checked for Active status before the commands run, and it
' receives the grid's data set after each fill. On load, double-click is wired according to the
' mode, and the grid is locked and filled. The Select command stores the current row and closes
' the parent form with OK, and the host then reads SelectedRow.
Imports System.IO

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports System.Data


Imports Deklarit.Resources.Resources
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies

Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage

Imports ZenlaRix
Imports ZenlaRix.vwCommsAssetTypeDataSetTableAdapters

Imports NetAdvantage.WorkItems
Imports NetAdvantage.Controllers



Namespace SmartParts

<SmartPart()> _
Partial Public Class vwCommsAssetTypeUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView


#Region "Variables"
    ' The row selected by the ´select row action
    Private m_RowSelected As DataRow

    ' Name of the Method of DAL
    Private m_FillByMethod As String = ""
    ' Row for filter the grid
    Private m_FillByRow As DataRow
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Builds the default title and description from resource strings; SetSmartPartInfoInformation
    ''' overwrites both later when the mode or the filter row is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Sets the Smart Part information (default title and description), shown in the task bar when the Smart Part is active
        Me.smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwCommsAssetTypeDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwCommsAssetTypeDescription)


        'Creates a smartpart information provider so we can attach the smartpart information
        Me.infoProvider = New SmartPartInfoProvider()
        ' The provider answers GetSmartPartInfo only from the objects in Items, so without this
        ' line the part would supply no info.
        Me.infoProvider.Items.Add(Me.smartPartInfo1)

        ' Subscribed in the constructor, so it applies in every mode, unlike the double-click
        ' handlers, which are attached at load.
        AddHandler userControlDataGridvwCommsAssetType.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate

        Call Localize()

    End Sub

    Private Sub Localize()

    End Sub

#End Region

#Region "Smart part info implementation"

    'Attached smart part information provider
    Private infoProvider As SmartPartInfoProvider

    'Smart part information, should be added to the infoProvider
    Private smartPartInfo1 As SmartPartInfo

    'Gets the requested smart part information
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        ' The type argument picks which registered info object is returned; only smartPartInfo1 is
        ' ever added to the provider.
        Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Controller"

    Private m_Controller As NetAdvantage.Controllers.vwCommsAssetTypeController

    ''' <summary>
    ''' CreateNew makes ObjectBuilder create a new controller and inject it here during build-up;
    ''' the command handlers dereference m_Controller, so the control must be built through the
    ''' container before they run.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As vwCommsAssetTypeController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As vwCommsAssetTypeController)
            Me.m_Controller = Value
        End Set
    End Property

    ' Este metodo debe agregarse en las SmartPart utilizadas como Browser.
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        ' Create the Selected Row provider to give data of the selected row

        Dim service As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwCommsAssetTypeDataSet)(Me.userControlDataGridvwCommsAssetType.DataGrid)
        ' Runs after build-up (OnBuiltUp) because m_Controller is injected only then. Registering
        ' under ISelectedRowsProviderService lets other parts of the same work item read the
        ' grid's selected rows.
        Me.m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)

    End Sub
#End Region

#Region " Private Properties and Variables "

    ' Modo of Work With
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode

    ''' <summary>
    ''' In Browse mode the title becomes the Select resource text followed by the view name; every
    ''' other mode uses the Workwith text.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ' Set the Name of the Method for fill the grid.
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value

        End Set
    End Property

    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until SelectHandler succeeds; the host reads it after the parent form closes
    ''' with OK.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' Description is set to the same text as Title, so ShowMessage also uses this text as its
    ''' caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Browse Then
            Me.smartPartInfo1.Title = String.Format("{0} vwCommsAssetType ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} vwCommsAssetType ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title

    End Sub

#End Region

#Region " Load "

    ''' <summary>
    ''' Wiring happens here, not in the constructor, because WorkWithMode must already be set. In
    ''' Browse mode a double-click anywhere on the grid runs SelectHandler; otherwise row
    ''' double-clicks go to DataGrid_DoubleClickRow.
    ''' </summary>
    Private Sub vwCommsAssetTypeUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        'Set the events
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Browse Then

            'Use the Select action
            AddHandler userControlDataGridvwCommsAssetType.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGridvwCommsAssetType.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' Deleting, editing and adding rows are turned off, while row filtering, group-by and
        ' single-column header sorting stay available.
        Me.userControlDataGridvwCommsAssetType.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwCommsAssetType.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwCommsAssetType.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGridvwCommsAssetType.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwCommsAssetType.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwCommsAssetType.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        'd = Fill parameters
        LoadDefault()

        'e = Configure the grid (set column, rows, allow text string)
        Me.UserControlDataGridvwCommsAssetType.DataGrid.FillByPage = True

        ' Runs after FillByPage is switched on, so the first load is paged; FillAll switches
        ' paging off only for the duration of its own fill.
        Me.FillData()

    End Sub

    Private Sub LoadDefault()

    End Sub

    ''' <summary>
    ''' Adapts the grid's DoubleClick event signature to the Select command handler.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()

        Try
            Me.userControlDataGridvwCommsAssetType.Fill()
            ' The work item must be a vwCommsAssetTypeWorkWithWorkItem, or this cast throws
            ' InvalidCastException, which the Catch below does not handle. The same DataSet that
            ' backs the grid's DataView is handed over.
            DirectCast(Me.m_Controller.WorkItem, vwCommsAssetTypeWorkWithWorkItem).DataSet = Me.userControlDataGridvwCommsAssetType.DataView.Table.DataSet
        Catch ex As Deklarit.Exception
            ' Only Deklarit.Exception is turned into a message box; other exceptions propagate to
            ' the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selecting all text on entry lets typing replace the whole value.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

#End Region

#Region "Procedures"

    Private Function GetParameterRow() As DataRow

        Return Nothing

    End Function

    Public Shared Function GetParameterDataTable() As DataTable

        Return Nothing

    End Function


    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub

    Private Sub DataGrid_SetFocus()
        ' Guards against an empty grid before activating the first row, so Rows(0) is never read
        ' when Count is 0.
        If (Me.userControlDataGridvwCommsAssetType.DataGrid.Rows.Count > 0) AndAlso (Not Me.userControlDataGridvwCommsAssetType.DataGrid.Rows(0) Is Nothing) Then
            Me.userControlDataGridvwCommsAssetType.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Action Handler"

#Region "Grid Actions"

    ''' <summary>
    ''' Its signature matches ComponentEventArgs events, so component notifications can trigger a
    ''' reload of the grid.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        ' Reload the grid
        Me.FillData()
    End Sub

#End Region

#Region "Default Actions"

    ''' <summary>
    ''' Does nothing unless the work item is Active. The current FillByPage value is saved and
    ''' paging is switched off so every row loads; the Finally restores the value even if the fill
    ''' throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean = Me.userControlDataGridvwCommsAssetType.DataGrid.FillByPage
            Me.userControlDataGridvwCommsAssetType.DataGrid.FillByPage = False
            Try
                Me.FillData()
            Finally
                Me.userControlDataGridvwCommsAssetType.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub


    <LocalCommandHandler("Refresh")> Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens if the work item is not Active or the dialog is cancelled. The exporter is
    ''' disposed before Process.Start opens the written file with whatever application the system
    ''' associates with .xls.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using saveDialog As New SaveFileDialog

            'Export an excel
            saveDialog.DefaultExt = "xls"
            saveDialog.Filter = "Excel file (*.xls)|*.xls"

            If saveDialog.ShowDialog = DialogResult.OK Then
                ' Create a UltraGridExcelExporter
                Using exporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

                ' Perform the export 
                exporter.Export(Me.userControlDataGridvwCommsAssetType.DataGrid, saveDialog.FileName)
                End Using

                ' Open the newly creeated document
                System.Diagnostics.Process.Start(saveDialog.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        'Prints the list
        If IsNothing(ultraPrintPreviewDialog1.Document) = True Then

            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then

            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub


    ''' <summary>
    ''' In Browse mode a grid double-click also lands here. Setting DialogResult on ParentForm
    ''' closes a form shown modally; if the control has no parent form, this line throws
    ''' NullReferenceException.
    ''' </summary>
    <LocalCommandHandler("Select")> Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            'Select Action
            m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK

        End If
    End Sub

#End Region

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurrentDataRow IsNot Nothing Then

        End If
    End Sub
#End Region

#Region "Functions"

    ''' <summary>
    ''' True only when the work item is Active and the grid has a current row, so SelectHandler
    ''' never stores Nothing as the selection.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso _
            Me.CurrentDataRow IsNot Nothing

    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' CurrentRowIndex of -1 means no current row. Any other index is read through the
            ' DataView, so it follows the view's order; for example, index 2 returns the DataRow
            ' behind the third item of the view.
            If Me.userControlDataGridvwCommsAssetType.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return Me.userControlDataGridvwCommsAssetType.DataView.Item(Me.userControlDataGridvwCommsAssetType.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

#End Region

End Class

End Namespace
