' Shows discrepancy records in a grid inside a CompositeUI work item, either as a browse list or
' as a pick list that returns one row. The host sets WorkWithMode and FillByRow first. The load
' routine then wires the mode-specific double-click, makes the grid read-only, and calls
' LoadDefault to copy any preset filter values into the three parameter boxes. If a value was
' preset, it fills the grid at once. FillData passes the three parameters to the grid control,
' fills it, and hands the resulting DataSet to the controller's work item. The command handlers
' act only while that work item is Active, and SelectHandler stores the current row for
' SelectedRow before closing the parent dialog.
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.Misc
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder

Imports Deklarit.Practices.CompositeUI

Imports ZenlaRix
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Namespace SmartParts
''' <summary>
''' Marked as a smart part. It implements IFilteredView so a work item can set the mode and filter
''' row and later read back the chosen row.
''' </summary>
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class vwDiscrepancyUserControl
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, IFilteredView

#Region "Member Variables"
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler; stays Nothing until a selection succeeds and is what SelectedRow
    ''' returns.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Any of its intLocationID, strDiscrepancyAssetNo and strStatusDescription columns that exist
    ''' and are not DBNull fix the matching filter in LoadDefault.
    ''' </summary>
    Private m_FillByRow As DataRow
    Dim infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    Private m_Controller As eaDiscrepancyController
    ''' <summary>
    ''' Set by LoadDefault when at least one filter value came from m_FillByRow; the load routine
    ''' fills the grid automatically only when it is True.
    ''' </summary>
    Private parameterSeted As Boolean
#End Region

#Region "Public Constructors"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwDiscrepancyDescription, _
                                                                      Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwDiscrepancyDescription)
        ' The provider holds smartPartInfo1 itself, so title changes made later by
        ' SetSmartPartInfoInformation are what GetSmartPartInfo returns.
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        ' Hooked here in both modes, unlike the double-click handlers, which depend on the mode
        ' known at load time.
        AddHandler userControlDataGridvwDiscrepancy.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        Localize()

    End Sub

    Private Sub Localize()
        Me.label1intLocationID.Text = StringResources.vwDiscrepancyintLocationIDParameter
        Me.label1strDiscrepancyAssetNo.Text = StringResources.vwDiscrepancystrDiscrepancyAssetNoParameter
        Me.label1strStatusDescription.Text = StringResources.vwDiscrepancystrStatusDescriptionParameter

    End Sub

#End Region

#Region "ISMartPart Implementation"
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) _
            As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Delegates to the provider built in the constructor, which holds the single SmartPartInfo
        ' item.
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

#Region "Controller Creation"
    ''' <summary>
    ''' CreateNew makes ObjectBuilder inject a new controller during build-up; the code below
    ''' dereferences m_Controller without checking for Nothing, so it relies on that injection.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaDiscrepancyController
        Get
            Return m_Controller
        End Get
        Set(ByVal value As eaDiscrepancyController)
            m_Controller = value
        End Set
    End Property
#End Region

#Region "Public Methods"

#Region "Builder Strategies"
    ''' <summary>
    ''' Runs after build-up, once Controller has been injected, because it registers the grid's
    ''' selected-rows service on m_Controller.WorkItem under ISelectedRowsProviderService.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowsProvider As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwDiscrepancyDataSet)(userControlDataGridvwDiscrepancy.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedRowsProvider)
    End Sub

#End Region

#End Region

#Region "ControlProperty"
    ''' <summary>
    ''' Changing the mode re-titles the smart part immediately; the load routine also reads the mode
    ''' to decide which double-click event to handle.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_fillByMethod = Value
        End Set
    End Property
    ''' <summary>
    ''' Only stored and used for the title here; LoadDefault reads the row's values, so it has to be
    ''' set before the load routine runs.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_fillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property
#End Region

#Region "Hidden 'My implementation' Methods  "
    ''' <summary>
    ''' Produces titles such as the Select resource followed by " eaDiscrepancy ". The description
    ''' copies the title and becomes the caption of ShowMessage boxes.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaDiscrepancy ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaDiscrepancy ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub
    ''' <summary>
    ''' Select mode maps a grid DoubleClick to a selection; the other mode handles DoubleClickRow
    ''' instead. The grid is locked against delete, update and add-new but keeps row filtering,
    ''' group-by and multi-column sorting.
    ''' </summary>
    Private Sub vwDiscrepancyUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            'one 'Give me the row to 'Select' 
            AddHandler userControlDataGridvwDiscrepancy.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            'Add event handlers here
            AddHandler userControlDataGridvwDiscrepancy.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        'Behavior of datagrid
        Me.userControlDataGridvwDiscrepancy.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwDiscrepancy.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwDiscrepancy.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGridvwDiscrepancy.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwDiscrepancy.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwDiscrepancy.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti


        ' LoadDefault must run before the check below because it is what sets parameterSeted.
        LoadDefault()

        If parameterSeted Then
            ' Preset filters trigger a paged fill; without them the grid stays empty until Refresh
            ' or FillAll.
            Me.userControlDataGridvwDiscrepancy.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub
    ''' <summary>
    ''' Resets the boxes to "0" and empty text, then overrides them from m_FillByRow. Each preset
    ''' value hides its box and label so the fixed filter cannot be edited.
    ''' </summary>
    Private Sub LoadDefault()
        Me.textintLocationID.Text = "0"
        Me.textstrDiscrepancyAssetNo.Text = ""
        Me.textstrStatusDescription.Text = ""
        If Not (m_FillByRow Is Nothing) Then
            Dim FormTitle As String = ""
            If m_FillByRow.Table.Columns.Contains("intLocationID") AndAlso Not (m_FillByRow("intLocationID") Is DBNull.Value) Then
                FormHelperClass.SetValue(Me.textintLocationID, m_FillByRow("intLocationID").ToString, m_FillByRow.Table.Columns("intLocationID").DataType)
                parameterSeted = True
                textintLocationID.Visible = False
                label1intLocationID.Visible = False
                ' Each value is appended as a comma, the value and a space. For example, location
                ' 5 and asset "A1" give ",5 ,A1 ", which becomes "5 ,A1 " after Substring(1)
                ' below.
                FormTitle = FormTitle & "," & m_FillByRow("intLocationID").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strDiscrepancyAssetNo") AndAlso Not (m_FillByRow("strDiscrepancyAssetNo") Is DBNull.Value) Then
                FormHelperClass.SetValue(Me.textstrDiscrepancyAssetNo, m_FillByRow("strDiscrepancyAssetNo").ToString, m_FillByRow.Table.Columns("strDiscrepancyAssetNo").DataType)
                parameterSeted = True
                textstrDiscrepancyAssetNo.Visible = False
                label1strDiscrepancyAssetNo.Visible = False
                FormTitle = FormTitle & "," & m_FillByRow("strDiscrepancyAssetNo").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strStatusDescription") AndAlso Not (m_FillByRow("strStatusDescription") Is DBNull.Value) Then
                FormHelperClass.SetValue(Me.textstrStatusDescription, m_FillByRow("strStatusDescription").ToString, m_FillByRow.Table.Columns("strStatusDescription").DataType)
                parameterSeted = True
                textstrStatusDescription.Visible = False
                label1strStatusDescription.Visible = False
                FormTitle = FormTitle & "," & m_FillByRow("strStatusDescription").ToString & " "
            End If
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    ' The text joins the Select or Workwith resource, the literal "vwDiscrepancy
                    ' ", the For resource and the value list without its first comma.
                    Me.Text = Deklarit.Resources.Resources.Select & "vwDiscrepancy " & Deklarit.Resources.Resources.For & " " & FormTitle.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & "vwDiscrepancy " & Deklarit.Resources.Resources.For & " " & FormTitle.Substring(1)
                End If
            End If
        End If
    End Sub
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub
    ''' <summary>
    ''' Location is parsed from the numeric editor's Value with the current culture. Only
    ''' Deklarit.Exception is caught and shown; other exceptions, such as a parse failure, propagate
    ''' to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            userControlDataGridvwDiscrepancy.ParameterintLocationID = Int32.Parse(textintLocationID.Value.ToString, CultureInfo.CurrentCulture)
            userControlDataGridvwDiscrepancy.ParameterstrDiscrepancyAssetNo = textstrDiscrepancyAssetNo.Text

            userControlDataGridvwDiscrepancy.ParameterstrStatusDescription = textstrStatusDescription.Text

            userControlDataGridvwDiscrepancy.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The cast target depends on the mode: the selection-list work item in Select
                ' mode, the work-with work item otherwise. A work item of the other type makes the
                ' cast throw InvalidCastException.
                CType(m_Controller.WorkItem, eaDiscrepancySelectionListWorkItem).DataSet = userControlDataGridvwDiscrepancy.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, vwDiscrepancyWorkWithWorkItem).DataSet = userControlDataGridvwDiscrepancy.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The caption comes from the description kept in step with the title, so it names the current
    ''' mode.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        System.Windows.Forms.MessageBox.Show(msg, smartPartInfo1.Description, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Selects the whole value of the numeric editor that raised the event so typing replaces it;
    ''' DirectCast throws if the sender is any other control.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim numeditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numeditor.SelectAll()
    End Sub
    ''' <summary>
    ''' Builds one row in the GetParameterDataTable schema from the current filter values. NewRow
    ''' does not add it to the table.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim tableVariables As DataTable = vwDiscrepancyUserControl.GetParameterDataTable()
        Dim rowVariables As DataRow = tableVariables.NewRow()
        rowVariables("intLocationID") = Int32.Parse(textintLocationID.Value.ToString, CultureInfo.CurrentCulture)
        rowVariables("strDiscrepancyAssetNo") = textstrDiscrepancyAssetNo.Text
        rowVariables("strStatusDescription") = textstrStatusDescription.Text
        Return rowVariables
    End Function
    ''' <summary>
    ''' Column names and types match those LoadDefault reads from m_FillByRow, so a row from this
    ''' table can be passed in as FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        'Create table for variables
        Dim tableVariables As DataTable = New DataTable("Parameters")
        Dim column As DataColumn
        column = New DataColumn("intLocationID", GetType(Integer))
        tableVariables.Columns.Add(column)
        column = New DataColumn("strDiscrepancyAssetNo", GetType(String))
        tableVariables.Columns.Add(column)
        column = New DataColumn("strStatusDescription", GetType(String))
        tableVariables.Columns.Add(column)
        Return tableVariables
    End Function
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub
    Private Sub DefaultAction()
    End Sub
    ''' <summary>
    ''' Activates the first grid row only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwDiscrepancy.DataGrid.Rows.Count > 0 AndAlso Not (userControlDataGridvwDiscrepancy.DataGrid.Rows(0) Is Nothing) Then
            userControlDataGridvwDiscrepancy.DataGrid.Rows(0).Activate()
        End If
    End Sub
#End Region

#Region "Event Handlers - Global Actions"

    ''' <summary>
    ''' Has the component event signature so it can be subscribed to work item events. Unlike
    ''' RefreshHandler, it refills without checking the work item status.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

#End Region

#Region "Event Handlers - Local Command Routing "

    ''' <summary>
    ''' Turns paging off to load every row, then restores the previous FillByPage value in Finally
    ''' even if FillData throws.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean = userControlDataGridvwDiscrepancy.DataGrid.FillByPage
            userControlDataGridvwDiscrepancy.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwDiscrepancy.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refills with the current parameter values, keeping the grid's paging setting.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid through UltraGridExcelExporter to the chosen .xls path, then opens the file
    ''' with the shell's associated program; cancelling the dialog does nothing.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using saveFileDialog As New System.Windows.Forms.SaveFileDialog
                saveFileDialog.DefaultExt = "xls"
                saveFileDialog.Filter = "Excel file (*.xls)|*.xls"
                If saveFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Using excelExporter As New UltraGridExcelExporter
                        excelExporter.Export(userControlDataGridvwDiscrepancy.DataGrid, saveFileDialog.FileName)
                    End Using
                    ' Show the exported output 
                    System.Diagnostics.Process.Start(saveFileDialog.FileName)
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Attaches the grid print document on the first call only. That setup runs whatever the work
    ''' item status, but the preview opens only while the work item is Active.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when InValidState holds. The caller reads the row through SelectedRow after the
    ''' modal parent closes.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then

            ' Setting the parent form's DialogResult closes it when it is shown modally, so this
            ' needs a ParentForm.
            m_RowSelected = CurrentDataRow
            ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region "Events Handlers - Methods"

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, _
                                        ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then
        End If
    End Sub
#End Region

#Region " IMy implementation "

    ''' <summary>
    ''' Returns True when the work item is Active and the grid has a current row; despite its name,
    ''' True means the state allows a selection.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso _
                CurrentDataRow Is Nothing = False
    End Function

    ''' <summary>
    ''' Grid index -1 means no current row and gives Nothing; any other index is used as a position
    ''' in the control's DataView to reach the underlying DataRow.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGridvwDiscrepancy.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridvwDiscrepancy.DataView(userControlDataGridvwDiscrepancy.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region

#Region " Control Rules "

#End Region

End Class
End Namespace
