' Shows rows in a grid filtered by an asset number, for use either as a selection dialog or as a
' work-with view, depending on WorkWithMode. The host sets WorkWithMode, FillMethod and FillByRow
' through IFilteredView before vwMobileMoveUserControl_Load runs. That method picks the
' double-click handler for the mode, makes the grid read-only with filtering and group-by, and
' calls LoadDefault, which copies strAssetNo from FillByRow into the parameter box. When a
' parameter was found, FillData fills the grid and hands its DataSet to the controller's work
' item, cast to the type that matches the mode. The command handlers act only while that work item
' is active.
Option Strict Off

Imports System
Imports System.Data
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports ZenlaRix
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport


Namespace SmartParts

<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class vwMobileMoveUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView


    ' Fields
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler, and read by the host through SelectedRow after the parent form
    ''' closes with OK.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Source row for the preset filter; when it is Nothing, LoadDefault leaves the parameter box
    ''' empty and visible.
    ''' </summary>
    Private m_FillByRow As DataRow

    ''' <summary>
    ''' Injected through the Controller property; its WorkItem supplies the status checks and
    ''' receives the filled DataSet.
    ''' </summary>
    Private m_Controller As eaMobileMoveController

    ''' <summary>
    ''' Becomes True only in LoadDefault, when FillByRow carries a non-null strAssetNo, and is never
    ''' reset; the load method fills the grid only when it is True.
    ''' </summary>
    Private parameterSeted As Boolean

    Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.

        InitializeComponent()

        ' Initial title and description; SetSmartPartInfoInformation overwrites both when
        ' WorkWithMode or FillByRow is set.
        Me.smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwMobileMoveDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwMobileMoveDescription)
        Me.infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider()
        Me.infoProvider.Items.Add(Me.smartPartInfo1)

        AddHandler Me.userControlDataGridvwMobileMove.DataGrid.AfterRowActivate, New EventHandler(AddressOf DataGrid_AfterRowActivate)

        Localize()

    End Sub



    Private Sub Localize()

        Me.label1strAssetNo.Text = StringResources.vwMobileMovestrAssetNoParameter

    End Sub

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Delegates to the provider that holds smartPartInfo1, so callers see the title as last
        ' updated.
        Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ' Properties

    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider


    ''      <summary>
    ''     Gets or sets the Controller.
    ''     </summary>
    ''     <value>The Controller.</value>
    ''     <remarks>This property stores the current Controller.</remarks>

    <CreateNew()> _
    Public Property Controller() As eaMobileMoveController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As eaMobileMoveController)
            Me.m_Controller = Value
        End Set
    End Property


    ' Methods

    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        ' Registers a selected-rows provider for this grid in the work item's services; this runs
        ' after build-up, because m_Controller must already be injected.
        Dim srps As New UltraGridSelectedRowsProviderService(Of vwMobileMoveDataSet)(Me.userControlDataGridvwMobileMove.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), srps)
    End Sub

    ''   <summary>
    ''   Gets or sets the WorkWithMode.
    ''   </summary>
    ''   <value>The WorkWithMode</value>
    ''   <remarks>This property stores the current WorkWithMode.</remarks>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            ' The mode must be set before the load method runs, because that method uses it to
            ' choose which double-click event to hook.
            Me.m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            Me.m_FillByMethod = Value
        End Set
    End Property

    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            Me.m_FillByRow = Value
            ' Refreshes the title too, though the title text depends only on the mode.
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return Me.m_RowSelected
        End Get
    End Property

    Private Sub SetSmartPartInfoInformation()
        ' Example: in Select mode the title becomes the Select resource text followed by "
        ' eaMobileMove "; any other mode uses the Workwith text.
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileMove ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileMove ", Deklarit.Resources.Resources.Workwith)
        End If
        ' ShowMessage uses the description as its message box caption, so both stay equal.
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub



    Private Sub vwMobileMoveUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' In Select mode a double-click anywhere on the grid goes through Select_Click to
        ' SelectHandler.
        If (Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
            AddHandler Me.userControlDataGridvwMobileMove.DataGrid.DoubleClick, New EventHandler(AddressOf Select_Click)
        Else
            AddHandler Me.userControlDataGridvwMobileMove.DataGrid.DoubleClickRow, New Infragistics.Win.UltraWinGrid.DoubleClickRowEventHandler(AddressOf DataGrid_DoubleClickRow)
        End If

        ' No delete, update or add-new is allowed, so the grid only displays rows.
        Me.userControlDataGridvwMobileMove.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwMobileMove.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwMobileMove.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

        Me.userControlDataGridvwMobileMove.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        ' OutlookGroupBy lets the user group by dragging column headers; a header click sorts on
        ' that one column, replacing any earlier sort.
        Me.userControlDataGridvwMobileMove.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwMobileMove.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' Must run before the check below, because it is what sets parameterSeted.
        LoadDefault()

        If parameterSeted Then
            ' A view opened with a preset parameter fills page by page; FillAll turns paging off
            ' for a single call.
            Me.userControlDataGridvwMobileMove.DataGrid.FillByPage = True
            Me.FillData()
        End If



    End Sub

    Private Sub LoadDefault()

        ' Cleared first, so an empty string is the filter when FillByRow lacks the field.
        Me.textstrAssetNo.Text = ""
        If Not Me.m_FillByRow Is Nothing Then

            Dim strInfoMsg As String = ""

            ' The column check short-circuits, so a table without strAssetNo never reaches the
            ' indexer; a DBNull value counts as absent.
            Dim hasField As Boolean = Me.m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso Not Me.m_FillByRow("strAssetNo") Is DBNull.Value

            If hasField Then
                ' The value is fixed by the caller, so the box and its label are hidden below.
                FormHelperClass.SetValue(Me.textstrAssetNo, Me.m_FillByRow("strAssetNo").ToString(), Me.m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                Me.textstrAssetNo.Visible = False
                Me.label1strAssetNo.Visible = False
                ' Example: asset A12 gives ",A12 ", and the Substring(1) calls below drop the
                ' leading comma to give "A12 ".
                strInfoMsg &= "," & Me.m_FillByRow("strAssetNo").ToString() & " "
            End If

            If parameterSeted Then

                If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    ' The caption is built from the Select or Workwith resource, the view name,
                    ' the For resource and the asset number.
                    Me.Text = Deklarit.Resources.Resources.Select & "vwMobileMove " & Deklarit.Resources.Resources.For & " " & strInfoMsg.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & "vwMobileMove " & Deklarit.Resources.Resources.For & " " & strInfoMsg.Substring(1)
                End If

            End If

        End If

    End Sub

    ''   <summary>
    ''   Handles the Click event of the Select control.
    ''   </summary>
    ''   <param name="sender">The source of the event.</param>
    ''   <param name="e">The <see cref="System.EventArgs"></see> instance containing the event data.</param>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()

        Try
            ' Takes whatever the box holds; with no preset this is the empty string LoadDefault
            ' left there.
            Me.userControlDataGridvwMobileMove.ParameterstrAssetNo = Me.textstrAssetNo.Text


            Me.userControlDataGridvwMobileMove.Fill()
            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The work item's type must match the mode, because the cast fails with an
                ' InvalidCastException for the other work item type.
                CType(Me.m_Controller.WorkItem, eaMobileMoveSelectionListWorkItem).DataSet = Me.userControlDataGridvwMobileMove.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, vwMobileMoveWorkWithWorkItem).DataSet = Me.userControlDataGridvwMobileMove.DataView.Table.DataSet
            End If
        Catch exc As Deklarit.Exception
            ' Only Deklarit.Exception is caught and shown; any other exception reaches the caller.
            Me.ShowMessage(exc.Message)
        End Try

    End Sub

    ''   <summary>
    ''   Shows a message to the user
    ''   </summary>
    ''   <param name="msg">The message</param>
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selecting all on entry means that typed input replaces the current number instead of
        ' being inserted into it.
        Dim numericControl As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericControl.SelectAll()

    End Sub
    ''' <summary>
    ''' Builds a detached row in a new parameters table; the row is never added to that table.
    ''' </summary>
    Private Function GetParameterRow() As DataRow

        Dim newRow As DataRow
        Dim dt As DataTable


        dt = GetParameterDataTable()

        newRow = dt.NewRow
        newRow.Item("strAssetNo") = Me.textstrAssetNo.Text

        Return newRow

    End Function


    ''' <summary>
    ''' Shared, so callers can get the single-column schema without an instance; GetParameterRow
    ''' relies on the column name strAssetNo.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable

        Dim dcstrAssetNo As DataColumn

        Dim dtNewTable As New DataTable("Parameters")


        dcstrAssetNo = New DataColumn("strAssetNo", GetType(String))
        dtNewTable.Columns.Add(dcstrAssetNo)


        Return dtNewTable

    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    End Sub

    Private Sub DefaultAction()

    End Sub

    Private Sub DataGrid_SetFocus()
        ' Activates the first row only when the grid has rows.
        If Me.userControlDataGridvwMobileMove.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwMobileMove.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwMobileMove.DataGrid.Rows(0).Activate()
        End If
    End Sub

    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)

        ' Refills whatever the work item status, unlike RefreshHandler, which checks that the work
        ' item is active.
        FillData()

    End Sub

    ''   <summary>
    ''   Handles the CommandClick event of the FillAll control.
    ''   </summary>
    ''   <param name="sender">The source of the event.</param>
    ''   <param name="e">The <see cref="System.EventArgs"></see> instance containing the event data.</param>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The paging setting is saved so that all rows can be loaded once; the Finally block
            ' restores it even if FillData throws.
            Dim fillByPage As Boolean = Me.userControlDataGridvwMobileMove.DataGrid.FillByPage
            Me.userControlDataGridvwMobileMove.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwMobileMove.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub

    ''   <summary>
    ''   Handles the CommandClick event of the Refresh control.
    ''   </summary>
    ''   <param name="sender">The source of the event.</param>
    ''   <param name="e">The <see cref="System.EventArgs"></see> instance containing the event data.</param>
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub
    ''   <summary>
    ''   Handles the CommandClick event of the ExportExcel control.
    ''   </summary>
    ''   <param name="sender">The source of the event.</param>
    ''   <param name="e">The <see cref="System.EventArgs"></see> instance containing the event data.</param>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The dialog offers only .xls. The exporter is disposed before Process.Start opens the
            ' saved file with its associated application.
            Using dialog As New System.Windows.Forms.SaveFileDialog
            dialog.DefaultExt = "xls"
            dialog.Filter = "Excel file (*.xls)|*.xls"
            If dialog.ShowDialog() = DialogResult.OK Then
                Using ultraGridExcelExporter As New UltraGridExcelExporter
                ultraGridExcelExporter.Export(Me.userControlDataGridvwMobileMove.DataGrid, dialog.FileName)
                End Using
                System.Diagnostics.Process.Start(dialog.FileName)
            End If
            End Using
        End If
    End Sub

    ''   <summary>
    ''   Handles the CommandClick event of the Print control.
    ''   </summary>
    ''   <param name="sender">The source of the event.</param>
    ''   <param name="e">The <see cref="System.EventArgs"></see> instance containing the event data.</param>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The document is wired on the first call only, and later calls reuse it. This setup runs
        ' even when the work item is inactive; only the preview itself is gated on status.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1

            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"

            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""

        End If
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub


    ''   <summary>
    ''   Handles the CommandClick event of the Select control.
    ''   </summary>
    ''   <param name="sender">The source of the event.</param>
    ''   <param name="e">The <see cref="System.EventArgs"></see> instance containing the event data.</param>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Requires an active work item and a current row; setting DialogResult on the parent form
        ' closes it when it is shown modally.
        If InValidState() Then
            Me.m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.CurrentDataRow IsNot Nothing Then
        End If
    End Sub

    Private Function InValidState() As Boolean
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Me.CurrentDataRow IsNot Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means there is no current row; any other value is used
            ' directly as a position in the DataView.
            If Me.userControlDataGridvwMobileMove.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return Me.userControlDataGridvwMobileMove.DataView(Me.userControlDataGridvwMobileMove.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

End Class
End Namespace
