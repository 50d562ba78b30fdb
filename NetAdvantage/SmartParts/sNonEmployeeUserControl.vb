' A grid-based list view whose rows are filtered by an integer company id parameter, working
' either as a selection dialog or as a work-with list. The object builder injects a new
' controller, then registers a selected-rows service on the controller's work item. The host sets
' the mode and an optional source row before the control loads. On load the grid is made read-only
' and the parameter is taken from the source row; if it was found, the grid is filled at once.
' Command handlers refill, export, print or select, and most act only while the controller's work
' item is active.
Option Strict Off
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports Microsoft.Practices.CompositeUI
Imports ZenlaRix

Namespace SmartParts
<SmartPart()> _
Partial Public Class sNonEmployeeUserControl
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Holds the row chosen by SelectHandler. The host reads it through SelectedRow after the
    ''' dialog closes.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' This is an optional row from the caller. If it has a non-null intCompanyId column, that
    ''' value becomes the filter and the parameter editor is hidden.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    Private m_Controller As NetAdvantage.Controllers.xContactsController
    ''' <summary>
    ''' Set only by LoadDefault when the source row supplies intCompanyId. It decides whether the
    ''' load fills the grid automatically.
    ''' </summary>
    Private parameterSeted As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The caption and description are built from resource strings. SetSmartPartInfoInformation
        ' later overwrites both with a mode-specific title whenever the mode or source row is set.
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & _
                                           " " & _
                                           StringResources.sNonEmployeeDescription, _
                                           Deklarit.Resources.Resources.WorkWithTitle & _
                                               " " & _
                                               StringResources.sNonEmployeeDescription)

        infoProvider = New SmartPartInfoProvider()
        infoProvider.Items.Add(smartPartInfo1)
        ' The grid's row-activation event is wired here, in the constructor, so the handler is in
        ' place before any fill happens.
        AddHandler userControlDataGridsNonEmployee.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate

        Localize()

    End Sub

    Private Sub Localize()
        Me.label1intCompanyId.Text = StringResources.sNonEmployeeintCompanyIdParameter
    End Sub


    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ''' <summary>
    ''' CreateNew makes the object builder construct a fresh controller and inject it through this
    ''' setter. The handlers below dereference m_Controller and assume this injection has already
    ''' happened.
    ''' </summary>
    <CreateNew()> _
        Public Property Controller() As NetAdvantage.Controllers.xContactsController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As NetAdvantage.Controllers.xContactsController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after property injection, so Controller is already set here. The grid's
    ''' selected-rows provider is published on the controller's work item under the
    ''' ISelectedRowsProviderService key.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowProviderService As New _
        UltraGridSelectedRowsProviderService(Of sNonEmployeeDataSet)( _
            userControlDataGridsNonEmployee.DataGrid)
        Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowProviderService)
    End Sub


    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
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
    ''' The title depends only on the mode: "Select" in Select mode, "Workwith" otherwise. The
    ''' description copies the title, and ShowMessage uses it as its caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} xContacts ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} xContacts ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title

    End Sub

    ''' <summary>
    ''' In Select mode a double-click anywhere on the grid selects the current row and closes the
    ''' dialog. In other modes the grid's row double-click event is wired instead.
    ''' </summary>
    Private Sub sNonEmployeeUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridsNonEmployee.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGridsNonEmployee.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' These settings make the grid read-only. The user can still filter rows, group by column
        ' in the Outlook style and sort on one column at a time by clicking its header.
        userControlDataGridsNonEmployee.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridsNonEmployee.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridsNonEmployee.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        userControlDataGridsNonEmployee.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        userControlDataGridsNonEmployee.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        userControlDataGridsNonEmployee.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' LoadDefault must run before the check below, because it is what sets parameterSeted from
        ' the source row.
        LoadDefault()

        ' Without a key value from the source row, no fill happens on load. The grid stays empty
        ' until a Refresh or FillAll command is issued.
        If parameterSeted Then
            userControlDataGridsNonEmployee.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub

    Private Sub LoadDefault()

        ' The editor starts at "0" so that FillData can always parse a value, even when no source
        ' row supplies one.
        Me.textintCompanyId.Text = "0"

        If Not m_FillByRow Is Nothing Then
            Dim strInfoMsg As String = ""
            ' parameter for key
            If m_FillByRow.Table.Columns.Contains("intCompanyId") AndAlso Not m_FillByRow("intCompanyId") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textintCompanyId, m_FillByRow("intCompanyId").ToString, m_FillByRow.Table.Columns("intCompanyId").DataType)
                parameterSeted = True
                Me.textintCompanyId.Visible = False
                Me.label1intCompanyId.Visible = False
                ' Each key value is prefixed with a comma. Substring(1) below removes the first
                ' comma; for example, id 42 gives ",42 " and then "42 ".
                strInfoMsg = strInfoMsg & "," & m_FillByRow("intCompanyId").ToString & " "
            End If
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select & _
                        "sNonEmployee" & " " & Deklarit.Resources.Resources.For & " " & strInfoMsg.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & _
                        "sNonEmployee" & " " & Deklarit.Resources.Resources.For & " " & strInfoMsg.Substring(1)
                End If
            End If
        End If

    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' FillData parses the parameter editor with the current culture, fills the grid, and hands the
    ''' resulting DataSet to the work item type that matches the mode. Only Deklarit.Exception is
    ''' caught and shown in a message box; a parse failure or a work item of another type propagates
    ''' to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        
        Try
            Me.userControlDataGridsNonEmployee.ParameterintCompanyId = Integer.Parse(textintCompanyId.Value.ToString, _
                                                                System.Globalization.CultureInfo.CurrentCulture)
            
            Me.userControlDataGridsNonEmployee.Fill()
            
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The cast requires the Select-mode work item to be an
                ' xContactsSelectionListWorkItem. The work-with branch requires an
                ' sNonEmployeeWorkWithWorkItem.
                CType(Controller.WorkItem, NetAdvantage.WorkItems.xContactsSelectionListWorkItem).DataSet = Me.userControlDataGridsNonEmployee.DataView.Table.DataSet
            Else
                CType(Controller.WorkItem, NetAdvantage.WorkItems.sNonEmployeeWorkWithWorkItem).DataSet = Me.userControlDataGridsNonEmployee.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show( _
            msg, _
            smartPartInfo1.Description, _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information _
        )
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim numEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' GetParameterRow builds a detached row from a new parameter table. NewRow does not add the
    ''' row to the table, so the row only carries the current intCompanyId value.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim row As DataRow
        Dim table As DataTable
        table = GetParameterDataTable()
        row = table.NewRow
        row("intCompanyId") = _
            Integer.Parse(textintCompanyId.Value.ToString, _
                          System.Globalization.CultureInfo.CurrentCulture)
        Return row
    End Function

    ''' <summary>
    ''' GetParameterDataTable defines the parameter schema, a single Int32 column named
    ''' intCompanyId. Because it is Shared, callers can build the schema without an instance.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim column As DataColumn
        Dim parametersTable As New DataTable("Parameters")
        column = New DataColumn("intCompanyId", GetType(System.Int32))
        parametersTable.Columns.Add(column)

        Return parametersTable
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, _
                                        ByVal e As DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()
    End Sub

    Private Sub DataGrid_SetFocus()
        If userControlDataGridsNonEmployee.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridsNonEmployee.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridsNonEmployee.DataGrid.Rows(0).Activate()
        End If
    End Sub


    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' FillAll turns off paged filling for a single fill so that every row is loaded. The Finally
    ''' block restores the previous paging setting even if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim fillByPage As Boolean
            fillByPage = userControlDataGridsNonEmployee.DataGrid.FillByPage
            userControlDataGridsNonEmployee.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridsNonEmployee.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub


    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' The dialog suggests the .xls extension. The export runs only when the user confirms
            ' a file name.
            Using saveFile As New SaveFileDialog
                saveFile.DefaultExt = "xls"
                saveFile.Filter = "Excel file (*.xls)|*.xls"
                If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Using exporterExcel As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                        exporterExcel.Export(userControlDataGridsNonEmployee.DataGrid, saveFile.FileName)
                    End Using
                    ' After the export, the saved file is opened with whatever application the
                    ' system associates with its extension.
                    Process.Start(saveFile.FileName)
                End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)

        ' The preview dialog is bound to the grid print document only on the first call. Later
        ' calls reuse that binding.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' SelectHandler is reached through the Select command and, in Select mode, through a grid
    ''' double-click. Setting the parent form's DialogResult to OK closes a modally shown form,
    ''' after which the host reads SelectedRow.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.CurrentDataRow Is Nothing Then
        End If
    End Sub

    ''' <summary>
    ''' Selection requires an active work item and a current grid row. For example, an empty grid
    ''' has CurrentRowIndex -1, so CurrentDataRow returns Nothing and the selection is refused.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active _
            AndAlso Me.CurrentDataRow IsNot Nothing
    End Function

    ''' <summary>
    ''' The grid's current index is mapped through the DataView to its underlying DataRow. An index
    ''' of -1 means there is no current row, and Nothing is returned.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGridsNonEmployee.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return userControlDataGridsNonEmployee.DataView.Item(userControlDataGridsNonEmployee.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

End Class
End Namespace
