' A filtered, read-only grid view of vwReportsEmployee data, limited by one department-code
' parameter and able to act as a picker. ObjectBuilder injects a new controller, and then
' AddSelectedRowProviderService registers the grid's selection as a service in the controller's
' WorkItem. The host sets WorkWithMode and FillByRow first, then the load routine reads them: it
' wires double-click by mode, locks the grid, and fills it only when LoadDefault found a
' department code. FillData moves the textbox value into the grid, fills it, and publishes the
' resulting DataSet to the WorkItem. Select stores the current row and closes the parent dialog
' with OK.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies.Commands
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services


Imports NetAdvantage.Controllers


Namespace SmartParts
''' <summary>
''' Implementing IFilteredView lets a host pass in a mode, a fill method and a filter row, and read
''' back the row the user picked through SelectedRow.
''' </summary>
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class vwReportsEmployeeUserControl

    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider

    Implements Deklarit.Practices.CompositeUI.IFilteredView

#Region " Private Variables"

    ''' <summary>
    ''' Decides both the title wording and what a grid double-click does. Any value other than
    ''' Select is treated as work-with.
    ''' </summary>
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Stays Nothing until SelectHandler succeeds, so SelectedRow is Nothing if the user never
    ''' picked a row.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Caller-supplied row. If it has a non-null strDepartmentCode column, that value becomes the
    ''' fixed filter.
    ''' </summary>
    Private m_FillByRow As DataRow

#Region "SmartPart Init Stuff"
    ''' <summary>
    ''' The only item in infoProvider. SetSmartPartInfoInformation rewrites its Title and
    ''' Description, and ShowMessage uses its Description as the caption.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo
    Private infoProvider As SmartPartInfoProvider
#End Region

#End Region

#Region "Constructor"

    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Initialize Smart Part properties
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor _
                 & " " & StringResources.vwReportsEmployeeDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwReportsEmployeeDescription)
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' Wired in the constructor, so row activation is tracked even before the load routine
        ' runs.
        AddHandler userControlDataGridvwReportsEmployee.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate
        Localize()

    End Sub

#End Region

#Region "Localization"

    Private Sub Localize()
        Me.label1strDepartmentCode.Text = StringResources.vwReportsEmployeestrDepartmentCodeParameter
    End Sub

#End Region

#Region "Smart Part Information Methods"

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Delegates to the provider, which holds just smartPartInfo1.
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Controller Injected by ObjectBuilder"

    Private m_Controller As Controllers.vwReportsEmployeeController
    ''' <summary>
    ''' CreateNew makes ObjectBuilder build a fresh controller for this view. FillData, InValidState
    ''' and every command handler dereference m_Controller, so they throw NullReferenceException if
    ''' called before injection.
    ''' </summary>
    <CreateNew()> Public Property Controller() As Controllers.vwReportsEmployeeController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.vwReportsEmployeeController)
            m_Controller = Value
        End Set
    End Property


    ''' <summary>
    ''' OnBuiltUp runs after property injection, which guarantees m_Controller is already set here.
    ''' </summary>
    <OnBuiltUp()> _
    Sub AddSelectedRowProviderService()
        Dim selectedRowProviderService As New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwReportsEmployeeDataSet)(userControlDataGridvwReportsEmployee.DataGrid)
        ' Other parts of the WorkItem can then read the grid's selected rows through
        ' ISelectedRowsProviderService without referencing this control.
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedRowProviderService)
    End Sub

#End Region

#Region "Parameter Properties"

    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            ' The title depends on the mode, so it is recomputed every time the mode changes.
            SetSmartPartInfoInformation()
        End Set
    End Property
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
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

#End Region

#Region "Support Methods"

    ' Set smart part information 
    Private Sub SetSmartPartInfoInformation()
        ' For example, Select mode gives the Select resource text followed by " vwReportsEmployee
        ' ". Description is then set to the same string.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} vwReportsEmployee ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} vwReportsEmployee ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub


    ' When the form loads se the form mode
    Dim parameterSeted As Boolean
    ''' <summary>
    ''' parameterSeted is a field that is only ever set to True, never reset. Without a department
    ''' code from FillByRow, the grid stays empty until a Refresh or FillAll command runs. In Select
    ''' mode, a double-click anywhere on the grid goes through SelectHandler. In other modes,
    ''' DoubleClickRow goes to a handler with an empty body.
    ''' </summary>
    Private Sub vwReportsEmployeeUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' default template we use datagrid double click row as select button

        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridvwReportsEmployee.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwReportsEmployee.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' 1. Set any specific changes to the datagrid here

        'Disable updates in the grid
        Me.userControlDataGridvwReportsEmployee.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        ' Delete, update and add-new are all turned off, so the grid only displays data and cannot
        ' write changes back.
        Me.userControlDataGridvwReportsEmployee.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwReportsEmployee.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

        ' 2. Allow filtering
        Me.userControlDataGridvwReportsEmployee.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        ' OutlookGroupBy lets the user drag headers to group rows. SortSingle makes each header
        ' click sort by that one column only.
        Me.userControlDataGridvwReportsEmployee.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwReportsEmployee.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle


        ' load default values in parameter's then fill 
        LoadDefault()

        If parameterSeted Then
            ' The automatic first fill is paged. FillAll is the path that loads everything.
            Me.userControlDataGridvwReportsEmployee.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub

    ' Load Default values
    Private Sub LoadDefault()


        ' Cleared first, so with no usable FillByRow the filter passed to the grid is an empty
        ' string.
        Me.textstrDepartmentCode.Text = ""

        If Not m_FillByRow Is Nothing Then
            Dim strInfoMsg As String = ""
            ' The Contains check allows rows from tables that lack the column. A DBNull value is
            ' skipped, which leaves parameterSeted False and the filter editable.
            If m_FillByRow.Table.Columns.Contains("strDepartmentCode") AndAlso Not m_FillByRow("strDepartmentCode") Is DBNull.Value Then
                ' The value goes in as text together with the source column's DataType.
                FormHelperClass.SetValue(Me.textstrDepartmentCode, m_FillByRow("strDepartmentCode").ToString(), m_FillByRow.Table.Columns("strDepartmentCode").DataType)
                parameterSeted = True
                ' Once the caller fixes the filter, the textbox and label are hidden so the user
                ' cannot change it.
                Me.textstrDepartmentCode.Visible = False
                Me.label1strDepartmentCode.Visible = False
                strInfoMsg += "," + m_FillByRow("strDepartmentCode").ToString() + " "
            End If

            If parameterSeted Then
                If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    ' Substring(1) drops the leading comma. For example, code "D01" gives strInfoMsg
                    ' ",D01 " and the title ends in "D01 ".
                    Me.Text = Deklarit.Resources.Resources.Select + "vwReportsEmployee " + Deklarit.Resources.Resources.For + " " + strInfoMsg.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith + "vwReportsEmployee " + Deklarit.Resources.Resources.For + " " + strInfoMsg.Substring(1)
                End If
            End If
        End If


    End Sub

    ' if the form is in select mode and the user do a double click in the grid simulate a select
    Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sends double-clicks through the same WorkItem-status and current-row checks as the
        ' Select command.
        Me.SelectHandler(sender, e)
    End Sub

    ' Fill DataGrid 
    Public Overridable Sub FillData()

        Try

            ' Whatever the textbox holds at call time is the filter, including an empty string.
            Me.userControlDataGridvwReportsEmployee.ParameterstrDepartmentCode = Me.textstrDepartmentCode.Text
            Me.userControlDataGridvwReportsEmployee.Fill()
            ' The cast requires the WorkItem to be a vwReportsEmployeeWorkWithWorkItem; otherwise
            ' it throws InvalidCastException. Only Deklarit.Exception is caught below, and any
            ' other exception reaches the caller.
            CType(Me.m_Controller.WorkItem, WorkItems.vwReportsEmployeeWorkWithWorkItem).DataSet = Me.userControlDataGridvwReportsEmployee.DataView.Table.DataSet

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)

        End Try

    End Sub


    Private Sub ShowMessage(ByVal msg As String)
        System.Windows.Forms.MessageBox.Show(msg, Me.smartPartInfo1.Description, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
    End Sub

    ' Catch the enter event for all the UltraNumericEditors and set a full SelectAll
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' CType requires sender to be an UltraNumericEditor, so this handler suits only those
        ' editors.
        numericEditor.SelectAll()

    End Sub

    ' By default vwReportsEmployee information is brought in two steps. 
    ' In the first step we show a search form and get the parameters for search. Then the original form loads and use the previours parameters to fill the grid
    Private Function GetParameterRow() As DataRow
        ' NewRow creates a detached row that is not added to DT. It carries the same schema as
        ' GetParameterDataTable, so it can be handed back in as FillByRow.
        Dim DR As DataRow
        Dim DT As DataTable = GetParameterDataTable()
        DR = DT.NewRow()
        DR("strDepartmentCode") = textstrDepartmentCode.Text

        Return DR

    End Function

    ' Return a DataTable with all the columns used as filter
    Public Shared Function GetParameterDataTable() As DataTable
        ' The single column name matches the one LoadDefault looks for. A row from this table
        ' therefore round-trips into the filter.
        Dim DT As New DataTable("Parameters")

        Dim C As DataColumn

        C = New DataColumn("strDepartmentCode", GetType(String))
        DT.Columns.Add(C)


        Return DT

    End Function

    ' Handler for DoublelickRow
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    End Sub

    ' Catch default action 
    Private Sub DefaultAction()
    End Sub

    ' Set focus to first row in the grid
    Private Sub DataGrid_SetFocus()

        ' The Count check keeps an empty grid from being indexed. Activate raises
        ' AfterRowActivate.
        If Me.userControlDataGridvwReportsEmployee.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwReportsEmployee.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwReportsEmployee.DataGrid.Rows(0).Activate()
        End If

    End Sub

#End Region

#Region " Used Internally fro Master/Parent/Children Operations"

    ''' <summary>
    ''' Its signature lets it be attached to component events. Unlike the command handlers, it
    ''' refills without checking the WorkItem status.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)

        FillData()

    End Sub

#End Region

#Region "Command Handlers"

    'Fill data in dataGrid
    <LocalCommandHandler("FillAll")> _
       Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Paging is switched off so the whole result loads. Finally restores the previous setting
        ' even if FillData throws something it does not catch.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean
            fillByPage = Me.userControlDataGridvwReportsEmployee.DataGrid.FillByPage
            Me.userControlDataGridvwReportsEmployee.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwReportsEmployee.DataGrid.FillByPage = fillByPage
            End Try
        End If

    End Sub

    ' Refresh DataGrid
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Refresh keeps whatever paging mode the grid already has.
            FillData()
        End If


    End Sub

    ' Export
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then

            Using saveFileDialog As New SaveFileDialog
            saveFileDialog.DefaultExt = "xls"
            saveFileDialog.Filter = "Excel file (*.xls)|*.xls"
            ' Cancelling the dialog writes nothing. On OK, the grid is exported to the chosen
            ' file, and Process.Start opens it with the shell's association for .xls.
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Using ultraExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

                ultraExporter.Export(userControlDataGridvwReportsEmployee.DataGrid, saveFileDialog.FileName)
                End Using

                Process.Start(saveFileDialog.FileName)
            End If
            End Using

        End If

    End Sub

    ' Print
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview is bound to the grid's print document only on first use, and later calls
        ' reuse it. This setup runs even when the WorkItem is inactive, but the dialog is shown
        ' only when it is active.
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

    ' Select Action
    <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow

            ' This relies on the control sitting on a form shown modally. Setting DialogResult
            ' closes that form, and the host then reads SelectedRow.
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If


    End Sub
#End Region


#Region "Other Handlers"

    'This Handler is only needed if actions are possible because of row selection

    ' After row activate 
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not Me.CurrentDataRow Is Nothing Then
        End If

    End Sub

#End Region

#Region "Command States"

    Private Function InValidState() As Boolean
        ' Returns True only when the WorkItem is Active and the grid has a current row. Select is
        ' refused in every other case.
        Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Me.CurrentDataRow IsNot Nothing
    End Function

#End Region

#Region "Support Properties"

    ' return CurrentData row as DataRow
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A value of -1 means no current row. Otherwise the index is a position in the
            ' DataView, which reflects its sort and filter, and .Row maps that position back to
            ' the underlying DataRow.
            If Me.userControlDataGridvwReportsEmployee.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridvwReportsEmployee.DataView.Item(Me.userControlDataGridvwReportsEmployee.DataGrid.CurrentRowIndex).Row
            End If

        End Get


    End Property

#End Region

End Class
End Namespace
