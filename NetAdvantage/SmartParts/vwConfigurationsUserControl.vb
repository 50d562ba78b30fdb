' Shows configuration rows (strKey, strValue, strPC) in a read-only grid inside a CompositeUI
' workspace, either for browsing or for picking one row. The host sets WorkWithMode, FillMethod
' and FillByRow through IFilteredView before the load routine runs. That routine locks down the
' grid, prefills the three filter boxes from FillByRow, and fills the grid by page only if a
' filter was prefilled. FillData passes the filter boxes to the grid control, fills it, and gives
' the resulting DataSet to the controller's work item, whose type depends on the mode. The
' Refresh, FillAll, ExportExcel, Print and Select commands act only while that work item is
' Active, and Select ends the parent dialog with OK.
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports System.Data.SqlTypes
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Printing
Imports NetAdvantage.Controllers
Imports Infragistics.Win.UltraWinEditors
Imports NetAdvantage.WorkItems

Namespace SmartParts
''' <summary>
''' Definition of <see cref="UserControl"/> for displaying and/or maintenance of vwConfigurations 
''' </summary>
<SmartPart()> _
Partial Public Class vwConfigurationsUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView


    ''' <summary>
    ''' The title and description built here are only defaults, because SetSmartPartInfoInformation
    ''' overwrites both as soon as WorkWithMode or FillByRow is assigned.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Create the default SmartPartInfo.
        smartPartInfo1 = New SmartPartInfo( _
           Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwConfigurationsDescription, _
           Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwConfigurationsDescription)

        ' The provider wraps smartPartInfo1 itself, so later title changes made on that object
        ' show up in what GetSmartPartInfo returns.
        infoProvider = New SmartPartInfoProvider()
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler userControlDataGridvwConfigurations.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate

        ' Called after InitializeComponent because the labels it sets must already exist.
        Localize()

    End Sub

    Private Sub Localize()
        Me.label1strKey.Text = StringResources.vwConfigurationsstrKeyParameter
        Me.label1strValue.Text = StringResources.vwConfigurationsstrValueParameter
        Me.label1strPC.Text = StringResources.vwConfigurationsstrPCParameter
    End Sub

    'ISmartPartInfoProvider implementation
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    Private smartPartInfo1 As SmartPartInfo
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Stays Nothing until SelectHandler succeeds, so SelectedRow returns Nothing after a cancelled
    ''' or invalid selection.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' A row whose non-null strKey, strValue or strPC values become fixed, hidden filters in
    ''' LoadDefault.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider


    Private m_Controller As xConfigurationsController
    ''' <summary>
    ''' ObjectBuilder creates a new controller when this control is built up and passes it in
    ''' through this setter.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As xConfigurationsController
        Set(ByVal Value As xConfigurationsController)
            m_Controller = Value
        End Set
        Get
            Return m_Controller
        End Get
    End Property

    ''' <summary>
    ''' Adds a selected rows provider service to WorkItem.Services so that service clients
    ''' can get the rows selected in the grid. This method is called when the controller
    ''' is built up.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()

        ' The provider reads selections straight from this grid, so service clients see whatever
        ' is selected at the moment they ask.
        Dim selectedRowsProviderService As New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwConfigurationsDataSet)(userControlDataGridvwConfigurations.DataGrid)
        ' Uses m_Controller, which is why this runs as an OnBuiltUp method, after the CreateNew
        ' controller has been injected.
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowsProviderService)

    End Sub

    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            ' Refreshes the title right away, so the mode must be set before the view is shown for
            ' the title and the load-time wiring to match.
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

    ''' <summary>
    ''' The title depends only on the mode, for example "&lt;Select text&gt; xConfigurations "; the
    ''' description is then copied from it so message boxes use the same caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()


        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} xConfigurations ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} xConfigurations ", Deklarit.Resources.Resources.Workwith)
        End If

        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' The double-click wiring uses the mode in force at load time, so changing WorkWithMode after
    ''' load does not rewire it.
    ''' </summary>
    Private Sub vwConfigurationsUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Subscribing DoubleClick Select Event
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridvwConfigurations.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGridvwConfigurations.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' Deleting, editing and adding are turned off, which makes the grid view-only, while row
        ' filtering, group-by and single-column sorting stay on.
        userControlDataGridvwConfigurations.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridvwConfigurations.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

        userControlDataGridvwConfigurations.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No

        userControlDataGridvwConfigurations.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        userControlDataGridvwConfigurations.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        userControlDataGridvwConfigurations.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' Must run before the check below, because LoadDefault is what sets parameterSeted.
        LoadDefault()

        If parameterSeted Then
            ' An automatic first fill happens only when a filter came from FillByRow, and it loads
            ' page by page; otherwise the grid stays empty until Refresh or FillAll.
            userControlDataGridvwConfigurations.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub

    ''' <summary>
    ''' Set to True once any FillByRow column is applied, and never set back to False in this class.
    ''' </summary>
    Private parameterSeted As Boolean
    Private Sub LoadDefault()

        ' All three boxes are cleared first, so a column that is missing or DBNull in FillByRow
        ' leaves its filter empty.
        Me.textstrKey.Text = ""
        Me.textstrValue.Text = ""
        Me.textstrPC.Text = ""


        If Not Me.m_FillByRow Is Nothing Then
            Dim description As String
            description = ""
       
            ' The column must exist and be non-null; its box and label are then hidden so the user
            ' cannot change this fixed filter.
            If Me.m_FillByRow.Table.Columns.Contains("strKey") _
             AndAlso Not (Me.m_FillByRow.Item("strKey") Is System.DBNull.Value) Then
                FormHelperClass.SetValue(Me.textstrKey, Me.m_FillByRow.Item("strKey").ToString(), Me.m_FillByRow.Table.Columns("strKey").DataType)
                Me.parameterSeted = True
                Me.textstrKey.Visible = False
                Me.label1strKey.Visible = False
                ' The description grows by ",value " for each applied column. For example, strKey
                ' "A" plus strPC "X" gives ",A ,X ".
                description = description & "," & Me.m_FillByRow("strKey").ToString() & " "
            End If
       
            If Me.m_FillByRow.Table.Columns.Contains("strValue") _
             AndAlso Not (Me.m_FillByRow.Item("strValue") Is System.DBNull.Value) Then
                FormHelperClass.SetValue(Me.textstrValue, Me.m_FillByRow.Item("strValue").ToString(), Me.m_FillByRow.Table.Columns("strValue").DataType)
                Me.parameterSeted = True
                Me.textstrValue.Visible = False
                Me.label1strValue.Visible = False
                description = description & "," & Me.m_FillByRow("strValue").ToString() & " "
            End If
       
            If Me.m_FillByRow.Table.Columns.Contains("strPC") _
             AndAlso Not (Me.m_FillByRow.Item("strPC") Is System.DBNull.Value) Then
                FormHelperClass.SetValue(Me.textstrPC, Me.m_FillByRow.Item("strPC").ToString(), Me.m_FillByRow.Table.Columns("strPC").DataType)
                Me.parameterSeted = True
                Me.textstrPC.Visible = False
                Me.label1strPC.Visible = False
                description = description & "," & Me.m_FillByRow("strPC").ToString() & " "
            End If
       
            If Me.parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    ' Substring(1) drops the leading comma, so the ",A ,X " example becomes "A ,X
                    ' ". The description is never empty here, because every branch that sets
                    ' parameterSeted also appends to it.
                    Me.Text = String.Concat(Deklarit.Resources.Resources.Select, "vwConfigurations ", Deklarit.Resources.Resources.For, " ", description.Substring(1))
                Else
                    Me.Text = String.Concat(Deklarit.Resources.Resources.Workwith, "vwConfigurations ", Deklarit.Resources.Resources.For, " ", description.Substring(1))
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' In Select mode a double-click on the grid takes the same path as the Select command.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try
            ' Hidden prefilled boxes still hold their values, so fixed filters are always sent
            ' along with the ones the user typed.
            userControlDataGridvwConfigurations.ParameterstrKey = textstrKey.Text
            userControlDataGridvwConfigurations.ParameterstrValue = textstrValue.Text
            userControlDataGridvwConfigurations.ParameterstrPC = textstrPC.Text

            userControlDataGridvwConfigurations.Fill()
            ' DirectCast expects a selection-list work item in Select mode and a work-with work
            ' item otherwise; any other type throws InvalidCastException, which escapes because
            ' only Deklarit.Exception is caught.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                DirectCast(m_Controller.WorkItem, xConfigurationsSelectionListWorkItem).DataSet = userControlDataGridvwConfigurations.DataView.Table.DataSet
            Else
                DirectCast(m_Controller.WorkItem, vwConfigurationsWorkWithWorkItem).DataSet = userControlDataGridvwConfigurations.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ' Deklarit errors are shown as an information box using the mode-specific caption; the
            ' grid keeps whatever the failed fill left in it.
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, _
            smartPartInfo1.Description, _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim numEd As UltraNumericEditor
        numEd = CType(sender, UltraNumericEditor)
        ' Selecting all text on entry means the first keystroke replaces the whole number.
        numEd.SelectAll()
    End Sub
    
    Private Function GetParameterRow() As DataRow
        Dim dt As DataTable
        Dim dr As DataRow
        dt = GetParameterDataTable()
        ' NewRow gives the row the parameter schema without adding it to the table, so the
        ' returned row stays detached.
        dr = dt.NewRow()
        dr("strKey") = Me.textstrKey.Text
        dr("strValue") = Me.textstrValue.Text
        dr("strPC") = Me.textstrPC.Text
        Return dr
    End Function
    
    ''' <summary>
    ''' Shared so callers can build a matching parameter row without an instance; its three string
    ''' column names match the ones LoadDefault reads from FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim dt As New DataTable("Parameters")
        Dim dc As DataColumn
        dc = New DataColumn("strKey", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strValue", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strPC", GetType(String))
        dt.Columns.Add(dc)
        Return dt
    End Function


    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        'Not implemented, handled by the event Click on Select option
    End Sub

    Private Sub DefaultAction()
        'Public Method not Implemented
    End Sub

    Private Sub DataGrid_SetFocus()
        ' Activates the first row only when the grid has rows; on an empty grid nothing is
        ' activated.
        If userControlDataGridvwConfigurations.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwConfigurations.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwConfigurations.DataGrid.Rows(0).Activate()
        End If
    End Sub

    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        ' Refills without the Active status check that the command handlers make.
        FillData()
    End Sub

    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim status As Microsoft.Practices.CompositeUI.WorkItemStatus = m_Controller.WorkItem.Status
        If status = WorkItemStatus.Active Then
            Dim FillByPage As Boolean = userControlDataGridvwConfigurations.DataGrid.FillByPage
            ' Paging is turned off so FillData loads every row, and the Finally block restores the
            ' previous setting even if FillData throws.
            userControlDataGridvwConfigurations.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwConfigurations.DataGrid.FillByPage = FillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim status As Microsoft.Practices.CompositeUI.WorkItemStatus = m_Controller.WorkItem.Status
        If status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim status As Microsoft.Practices.CompositeUI.WorkItemStatus = m_Controller.WorkItem.Status
        If status = WorkItemStatus.Active Then
            Using sfd As New SaveFileDialog
            sfd.DefaultExt = "xls"
            sfd.Filter = "Excel file (*.xls)|*.xls"
            If sfd.ShowDialog() = DialogResult.OK Then
                ' The export finishes before Process.Start opens the saved file with the
                ' application associated with its extension.
                Using ultraGridExcelExporter1 As New UltraGridExcelExporter
                ultraGridExcelExporter1.Export(userControlDataGridvwConfigurations.DataGrid, sfd.FileName)
                End Using
                System.Diagnostics.Process.Start(sfd.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        'Printing Code
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            'Set the printing document
            Me.ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If
        Dim status As Microsoft.Practices.CompositeUI.WorkItemStatus = m_Controller.WorkItem.Status
        If status = WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Needs both an Active work item and a current row; setting DialogResult on a modally
        ' shown parent form closes it.
        If InValidState() Then
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        'Public Method not Implemented
        If Not CurrentDataRow Is Nothing Then
            
        End If
    End Sub

    Private Function InValidState() As Boolean
        ' Despite its name, this returns True when the view is in a valid state for selection.
        Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means there is no current row. Any other value indexes the
            ' DataView, so index 2 returns the third row in the view's current sort and filter
            ' order.
            If userControlDataGridvwConfigurations.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridvwConfigurations.DataView(userControlDataGridvwConfigurations.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

End Class
End Namespace
