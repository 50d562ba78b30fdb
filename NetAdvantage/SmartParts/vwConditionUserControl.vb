' Provides a filter-and-grid view of vwCondition rows that works either as a plain browse view or
' as a picker in Select mode. A caller sets WorkWithMode and optionally FillByRow before load;
' LoadDefault copies any supplied filter values into hidden filter controls, and the load handler
' fills the grid only when such a value arrived. FillData pushes the text box and check box values
' into the grid's parameters, fills, and hands the resulting data set to the controller's work
' item. The refresh, fill-all, export and print handlers act only while that work item is Active,
' and in Select mode a double click or the Select command stores the current row and closes the
' parent form with OK.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Resources


Namespace SmartParts
<SmartPart()> _
Partial Public Class vwConditionUserControl
    Implements ISmartPartInfoProvider, IFilteredView

#Region " Declarations "

#End Region

#Region "Initialization "

    ''' <summary>
    ''' This is the single info entry given to the provider; its title and description are rewritten
    ''' whenever WorkWithMode or FillByRow is set.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        smartPartInfo1 = New SmartPartInfo(Resources.Providerfor & " " & _
                                            StringResources.vwConditionDescription, _
                                            Resources.WorkWithTitle & " " & _
                                            StringResources.vwConditionDescription)
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        ' Subscribed once here rather than at load, so the handler stays attached for the
        ' control's whole lifetime whatever the mode.
        AddHandler userControlDataGridvwCondition.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate


        Me.Localize()

    End Sub

    Private Sub Localize()

        label1strDescription.Text = StringResources.vwConditionstrDescriptionParameter
        label1boolIsActive.Text = StringResources.vwConditionboolIsActiveParameter

    End Sub

#End Region

#Region "Provider for"

    ''' <summary>
    ''' Delegates to the provider built in the constructor, which holds only smartPartInfo1.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    Private infoProvider As SmartPartInfoProvider

#End Region

#Region "Controller"

    <CreateNew()> _
    Public Property Controller() As Controllers.vwConditionController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.vwConditionController)
            m_Controller = Value
        End Set
    End Property
    Private m_Controller As Controllers.vwConditionController

#End Region

#Region "Events"

    ''' <summary>
    ''' Runs after the object builder has built this view up and reads m_Controller, so the
    ''' CreateNew controller must already be injected; a Nothing controller here throws. It
    ''' registers a selected-rows service over the inner grid in the controller's work item.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As UltraGridSelectedRowsProviderService(Of ZenlaRix.vwConditionDataSet) = _
                New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwConditionDataSet)(Me.userControlDataGridvwCondition.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
    End Sub

#End Region

#Region "Form management"

    'Power up options
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            ' Must be set before the control loads: the load handler reads it to choose the
            ' double-click wiring, and LoadDefault reads it for the form text.
            m_WorkWithMode = Value
            Me.SetSmartPartInfoInformation()
        End Set
    End Property
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode

    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    Private m_FillByMethod As String = ""

    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            ' Takes effect only if set before load, since LoadDefault reads it there; the title
            ' refresh here does not depend on the row.
            m_FillByRow = Value
            Me.SetSmartPartInfoInformation()
        End Set
    End Property

    Private m_FillByRow As DataRow

    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            ' Stays Nothing until SelectHandler succeeds, so a caller reading it after a cancelled
            ' dialog gets Nothing.
            Return m_RowSelected
        End Get
    End Property

    Private m_RowSelected As DataRow


#End Region

#Region "Select Mode Information"

    ''' <summary>
    ''' For example, in Select mode the title becomes the Select resource text followed by "
    ''' vwCondition ". The description always copies the title.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = [String].Format("{0} vwCondition ", Resources.Select)
        Else
            smartPartInfo1.Title = [String].Format("{0} vwCondition ", Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

#End Region

#Region "Load"

    Private Sub vwConditionUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Select Mode
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            ' Catch double click event raised from grid
            AddHandler Me.userControlDataGridvwCondition.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            ' Outside Select mode a row double click goes to DataGrid_DoubleClickRow; in Select
            ' mode the plain DoubleClick is used instead, so any double click on the grid tries to
            ' select whatever row is current.
            AddHandler userControlDataGridvwCondition.DataGrid.DoubleClickRow, New Infragistics.Win.UltraWinGrid.DoubleClickRowEventHandler(AddressOf DataGrid_DoubleClickRow)
        End If

        ' These settings make the grid read-only for the user: no deleting, editing or adding
        ' rows, while row filtering, group-by layout and single-column header sorting stay
        ' available.
        Me.userControlDataGridvwCondition.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwCondition.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwCondition.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGridvwCondition.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwCondition.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwCondition.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        ' LoadDefault must run before the check below, because it is the only place that sets
        ' parameterSeted.
        Me.LoadDefault()
        ' The grid control has FillAtStartup False. Without a caller-supplied filter, nothing loads
        ' until Refresh or FillAll.
        If Me.parameterSeted Then
            ' An automatic fill from a caller's filter is always paged, overriding whatever
            ' FillByPage the grid had.
            Me.userControlDataGridvwCondition.DataGrid.FillByPage = True
            Me.FillData()
        End If
    End Sub
    ''' <summary>
    ''' False until LoadDefault finds at least one usable column in FillByRow; nothing resets it to
    ''' False.
    ''' </summary>
    Private parameterSeted As Boolean

    Private Sub LoadDefault()

        ' The controls are reset first, so a filter column missing from FillByRow leaves its
        ' control as an empty string or unchecked.
        Me.textstrDescription.Text = ""
        Me.checkboolIsActive.Checked = False

        If Not Me.m_FillByRow Is Nothing Then
            Dim strInfoMsg As String = ""
            ' The caller's row must have the column with a non-null value. Otherwise the filter field
            ' stays visible with its default value. A filter fixed by the caller is hidden, so the
            ' user cannot edit it.
            If Me.m_FillByRow.Table.Columns.Contains("strDescription") AndAlso Not Me.m_FillByRow("strDescription") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrDescription, Me.m_FillByRow("strDescription").ToString(), Me.m_FillByRow.Table.Columns("strDescription").DataType)
                parameterSeted = True
                Me.textstrDescription.Visible = False
                Me.label1strDescription.Visible = False
                ' Example: strDescription "Open" followed by boolIsActive True builds ",Open ,True
                ' ", which becomes "Open ,True " in the form text.
                strInfoMsg &= "," & Me.m_FillByRow("strDescription").ToString & " "
            End If

            If Me.m_FillByRow.Table.Columns.Contains("boolIsActive") AndAlso Not Me.m_FillByRow("boolIsActive") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.checkboolIsActive, Me.m_FillByRow("boolIsActive").ToString(), Me.m_FillByRow.Table.Columns("boolIsActive").DataType)
                parameterSeted = True
                Me.checkboolIsActive.Visible = False
                Me.label1boolIsActive.Visible = False
                strInfoMsg &= "," & Me.m_FillByRow("boolIsActive").ToString & " "
            End If

            If parameterSeted Then
                ' Each value is prefixed with a comma, and Substring(1) drops the first one.
                If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Resources.Select & "vwCondition " & Resources.For & _
                            " " & strInfoMsg.Substring(1)
                Else
                    Me.Text = Resources.Workwith & "vwCondition " & Resources.For & _
                            " " & strInfoMsg.Substring(1)
                End If

            End If

        End If

    End Sub
#End Region

#Region "Command Hendlers"

#Region "User Interface - Buttons, menus"

    Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub


    ''' <summary>
    ''' Reads the filter controls even when LoadDefault hid them, so a caller's fixed filter keeps
    ''' applying on every Refresh and FillAll.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Me.userControlDataGridvwCondition.ParameterstrDescription = Me.textstrDescription.Text
            Me.userControlDataGridvwCondition.ParameterboolIsActive = Me.checkboolIsActive.Checked

            Me.userControlDataGridvwCondition.Fill()

            ' The work item must be a vwConditionWorkWithWorkItem, or this cast throws. The data
            ' set is handed over only after a successful fill.
            CType(m_Controller.WorkItem, WorkItems.vwConditionWorkWithWorkItem).DataSet = Me.userControlDataGridvwCondition.DataView.Table.DataSet

        Catch ex As Deklarit.Exception
            ' Only Deklarit.Exception is caught and shown; any other exception propagates to the
            ' caller, for example to FillAll, whose Finally still restores paging.
            Me.ShowMessage(ex.Message)
        End Try
    End Sub

    ' Pops out a message to the user
    Private Sub ShowMessage(ByVal msg As String)
        ' The caption follows smartPartInfo1.Description, so it reads as Select or Work with
        ' according to the mode.
        System.Windows.Forms.MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    'Selects all the contents when the numeric edit control receives the focus
    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The cast throws if this handler is attached to anything but an UltraNumericEditor.
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    'Create a new DataRow to hold the search parameters
    Private Function GetParameterRow() As DataRow
        Dim dt As DataTable = GetParameterDataTable()
        ' NewRow gives a detached row; it is not added to dt, but its Table still carries the
        ' columns, so the row can serve as a FillByRow value.
        Dim dr As System.Data.DataRow = dt.NewRow
        ' These are the same column names LoadDefault looks for in FillByRow.
        dr("strDescription") = Me.textstrDescription.Text
        dr("boolIsActive") = Me.checkboolIsActive.Checked
        Return dr
    End Function

    'Create the parameter DataTable
    Public Shared Function GetParameterDataTable() As DataTable
        ' Each call builds a new table, so no schema is shared between callers; the column types
        ' match the filter controls, a string for the text box and a Boolean for the check box.
        Dim aDataTable As New DataTable("Parameters")
        Dim aDataColumn As DataColumn
        aDataColumn = New DataColumn("strDescription", System.Type.GetType("System.String"))
        aDataTable.Columns.Add(aDataColumn)
        aDataColumn = New DataColumn("boolIsActive", System.Type.GetType("System.Boolean"))
        aDataTable.Columns.Add(aDataColumn)
        Return aDataTable
    End Function


    Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()
    End Sub

    Private Sub DataGrid_SetFocus()
        ' Activating the first row only when one exists avoids an index error on an empty grid.
        If userControlDataGridvwCondition.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwCondition.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwCondition.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Events Handlers from Services"

    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        ' Re-runs the fill with the current filter controls, without checking the work item status
        ' as the command handlers do.
        Me.FillData()
    End Sub

#End Region

#Region "Context Menu/ToolBar Handlers"

    <LocalCommandHandler("FillAll")> Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each toolbar handler below performs its action only while the work item is Active, so
        ' commands for an inactive work item are ignored.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim oldFillByPage As Boolean = Me.userControlDataGridvwCondition.DataGrid.FillByPage
            ' Paging is switched off for one unpaged fill and restored in Finally, even if
            ' FillData throws, so later Refresh calls page again.
            Me.userControlDataGridvwCondition.DataGrid.FillByPage = False
            Try
                Me.FillData()
            Finally
                Me.userControlDataGridvwCondition.DataGrid.FillByPage = oldFillByPage
            End Try
        End If

    End Sub

    <LocalCommandHandler("Refresh")> Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using saveFileDialog As New SaveFileDialog
            saveFileDialog.DefaultExt = "xls"
            saveFileDialog.Filter = "Excel file (*.xls)|*.xls"
            If saveFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Using excelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                excelExporter.Export(Me.userControlDataGridvwCondition.DataGrid, saveFileDialog.FileName)
                End Using
                ' After exporting, the file is opened through the shell with whatever application
                ' is registered for .xls; cancelling the dialog skips both steps.
                System.Diagnostics.Process.Start(saveFileDialog.FileName)

            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The preview is wired to the grid print document on the first call only, and later calls
        ' reuse that setup. This runs before the status check, so it happens even for an inactive
        ' work item.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then

            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""


        End If


        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

#End Region

#Region "SELECT MODE ONLY"

    'Select
    <LocalCommandHandler("Select")> Public Sub SelectHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Requires an Active work item and a current grid row; otherwise the command and the
        ' double click do nothing and the dialog stays open.
        If InValidState() Then
            ' The row is captured before DialogResult is set, because setting it closes a modal
            ' parent form.
            m_RowSelected = CurrentDataRow
            ' ParentForm must exist here; if the control is hosted without a parent form, this
            ' line throws.
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    'Modify buttons, menus, cmdbars, statusbar when the grid changes its selection
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then
        End If
    End Sub

    Private Function InValidState() As Boolean
        Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing)
    End Function

    'Returns the Current DataRow from the grid
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' The code treats CurrentRowIndex as a position in the DataView, so the returned row
            ' follows the view's order rather than the table's; -1 means no current row.
            If Me.userControlDataGridvwCondition.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridvwCondition.DataView.Item(Me.userControlDataGridvwCondition.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

#End Region
End Class
End Namespace
