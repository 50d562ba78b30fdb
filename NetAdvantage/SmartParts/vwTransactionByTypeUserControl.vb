' Shows a grid of transactions filtered by two integer parameters, intTransactionTypeID and
' intAssetID, and serves either as a work-with list or as a selection list. The host sets
' WorkWithMode and FillByRow before vwTransactionByTypeUserControl_Load runs, because that handler
' reads them to wire grid double-click behavior and, through LoadDefault, to copy parameter values
' into the editors. When at least one parameter came from FillByRow, FillData runs at once: it
' pushes the editor values into the grid control, fills it, and hands the resulting DataSet to the
' controller's work item. The FillAll, Refresh, ExportExcel, Print and Select command handlers
' check whether that work item is Active, and SelectHandler records the chosen row for
' SelectedRow.
Option Explicit On
Option Strict On

Imports Deklarit.Practices.CompositeUI.NetAdvantage.Commands
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports System.Globalization
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI
Imports Infragistics.Win
Imports System.Exception
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports System.Data
Imports Deklarit.Practices.CompositeUI.Services


 
Namespace SmartParts
<SmartPart()> _
Partial Public Class vwTransactionByTypeUserControl
    Inherits UserControl
    Implements ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    ''' <summary>
    ''' Holds the single SmartPartInfo built in the constructor. GetSmartPartInfo delegates to it,
    ''' so the title and description the host sees are whatever smartPartInfo1 holds at that moment.
    ''' </summary>
    Private infoProvider As SmartPartInfoProvider

#Region "Constructors"

    Public Sub New()
        InitializeComponent()
        ' smartPartInfo1 must exist before it is added to the provider. Its Title and Description
        ' are overwritten later by SetSmartPartInfoInformation each time WorkWithMode or FillByRow
        ' is assigned.
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwTransactionByTypeDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwTransactionByTypeDescription)
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(CType(smartPartInfo1, ISmartPartInfo))
        AddHandler userControlDataGridvwTransactionByType.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Localize()
    End Sub

#End Region

    Private Sub Localize()
        label1intTransactionTypeID.Text = StringResources.vwTransactionByTypeintTransactionTypeIDParameter
        label1intAssetID.Text = StringResources.vwTransactionByTypeintAssetIDParameter
    End Sub

#Region "ISmartPartInfoProvider Implementation"

    ''' <summary>
    ''' Passes the requested info type straight to the inner provider, which only contains
    ''' smartPartInfo1.
    ''' </summary>
    Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Public Properties"
    'for the controller
    Private m_Controller As Controllers.eaTransactionController
    ''' <summary>
    ''' With CreateNew, ObjectBuilder injects a fresh controller instance when this smart part is
    ''' built, so m_Controller is set before OnBuiltUp methods run.
    ''' </summary>
    <CreateNew()> Public Property Controller() As Controllers.eaTransactionController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaTransactionController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs after injection, so m_Controller and its WorkItem are available here. It registers a
    ''' selected-rows service over this grid in the work item, which lets other parts of the work
    ''' item read the grid's selection.
    ''' </summary>
    <OnBuiltUp()> Public Sub AddSelectedRowProviderService()
        'Publish the service
        Dim selectedRowsServices As New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwTransactionByTypeDataSet)(userControlDataGridvwTransactionByType.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowsServices)
    End Sub


    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Setting the mode immediately rewrites the smart part title, so the mode should be set before
    ''' the part is shown.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property
    Private m_FillByRow As DataRow
    ''' <summary>
    ''' Read by LoadDefault when the control loads. Its columns are matched by name against
    ''' intTransactionTypeID and intAssetID, as produced by GetParameterDataTable.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Remains Nothing until SelectHandler succeeds, so callers should check it after the dialog
    ''' closes with OK.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected

        End Get
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' In Selection mode the title becomes the localized Select word followed by " eaTransaction ";
    ''' otherwise it uses the Workwith word. Description copies Title, and ShowMessage uses it as
    ''' the message box caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            smartPartInfo1.Title = String.Format("{0} eaTransaction ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaTransaction ", Deklarit.Resources.Resources.Workwith)
        End If

        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' In Selection mode a double-click anywhere on the grid goes to Select_Click and on to
    ''' SelectHandler; in the other mode only row double-clicks are hooked. The grid is then made
    ''' read-only, but filtering, group-by and single-column sorting stay allowed.
    ''' </summary>
    Private Sub vwTransactionByTypeUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            AddHandler userControlDataGridvwTransactionByType.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwTransactionByType.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        userControlDataGridvwTransactionByType.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGridvwTransactionByType.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGridvwTransactionByType.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        userControlDataGridvwTransactionByType.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGridvwTransactionByType.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        userControlDataGridvwTransactionByType.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle


        ' Must run before the check below, because LoadDefault is what sets parameterSeted.
        LoadDefault()


        ' Without FillByRow parameters no automatic fill happens, and the grid stays empty until
        ' Refresh or FillAll. An automatic fill uses paging.
        If parameterSeted Then
            userControlDataGridvwTransactionByType.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub

    ''' <summary>
    ''' Starts False and is set True by LoadDefault when at least one parameter column holds a
    ''' non-null value; nothing shown resets it.
    ''' </summary>
    Private parameterSeted As Boolean

    Private Sub LoadDefault()

        ' Both parameters default to "0", and the editors stay visible so the user can enter
        ' values when FillByRow does not supply them.
        textintTransactionTypeID.Text = "0"
        textintAssetID.Text = "0"

        If Not m_FillByRow Is Nothing Then
            Dim strTitleMode As String = ""
            ' The column must exist and hold a non-DBNull value. Otherwise the editor keeps "0"
            ' and stays visible. When a value is taken, the editor and its label are hidden
            ' because the parameter is fixed.
            If m_FillByRow.Table.Columns.Contains("intTransactionTypeID") AndAlso m_FillByRow.Item("intTransactionTypeID") IsNot DBNull.Value Then
                'Set Value Using Helper for TypeConversion
                FormHelperClass.SetValue(textintTransactionTypeID, m_FillByRow.Item("intTransactionTypeID").ToString, m_FillByRow.Table.Columns("intTransactionTypeID").DataType)

                parameterSeted = True
                textintTransactionTypeID.Visible = False
                label1intTransactionTypeID.Visible = False

                ' Each supplied value is appended as a comma, the value and a space. For type 5
                ' and asset 12 this gives ",5 ,12 ", and Substring(1) below turns it into "5 ,12
                ' ".
                strTitleMode &= "," & m_FillByRow.Item("intTransactionTypeID").ToString & " "

            End If
            If m_FillByRow.Table.Columns.Contains("intAssetID") AndAlso m_FillByRow.Item("intAssetID") IsNot DBNull.Value Then
                'Set Value Using Helper for TypeConversion
                FormHelperClass.SetValue(textintAssetID, m_FillByRow.Item("intAssetID").ToString, m_FillByRow.Table.Columns("intAssetID").DataType)

                parameterSeted = True
                textintAssetID.Visible = False
                label1intAssetID.Visible = False

                strTitleMode &= "," & m_FillByRow.Item("intAssetID").ToString & " "

            End If
            ' Inside this branch at least one value was appended, so strTitleMode is non-empty and
            ' Substring(1) has a character to drop.
            If parameterSeted Then

                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                    Me.Text = Deklarit.Resources.Resources.Select & "vwTransaction " & Deklarit.Resources.Resources.For & " " & strTitleMode.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & "vwTransaction " & Deklarit.Resources.Resources.For & " " & strTitleMode.Substring(1)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adapts the grid DoubleClick event to the Select command handler.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectHandler(sender, e)

    End Sub


    ''' <summary>
    ''' Parses the editor values with the current culture and passes them to the grid control before
    ''' Fill. Only Deklarit.Exception is caught and shown as a message, so parse errors or other
    ''' exceptions propagate to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            userControlDataGridvwTransactionByType.ParameterintTransactionTypeID = Integer.Parse(textintTransactionTypeID.Value.ToString(), CultureInfo.CurrentCulture)
            userControlDataGridvwTransactionByType.ParameterintAssetID = Integer.Parse(textintAssetID.Value.ToString(), CultureInfo.CurrentCulture)


            userControlDataGridvwTransactionByType.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                ' The cast depends on the mode: the work item must be an
                ' eaTransactionSelectionListWorkItem in Selection mode and a
                ' vwTransactionByTypeWorkWithWorkItem otherwise, or an InvalidCastException is
                ' thrown.
                CType(m_Controller.WorkItem, WorkItems.eaTransactionSelectionListWorkItem).DataSet = userControlDataGridvwTransactionByType.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, WorkItems.vwTransactionByTypeWorkWithWorkItem).DataSet = userControlDataGridvwTransactionByType.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try


    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selects the whole numeric value on entry, so typing replaces it instead of inserting digits.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        numericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericEditor.SelectAll()

    End Sub

    ''' <summary>
    ''' Builds a detached row, one that is not added to its table, with the current editor values.
    ''' For example, editors holding 3 and 7 produce a row with intTransactionTypeID 3 and
    ''' intAssetID 7.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim table As DataTable = GetParameterDataTable()
        Dim row As DataRow = table.NewRow
        row("intTransactionTypeID") = Integer.Parse(textintTransactionTypeID.Value.ToString(), CultureInfo.CurrentCulture)
        row("intAssetID") = Integer.Parse(textintAssetID.Value.ToString(), CultureInfo.CurrentCulture)
        Return row
    End Function

    ''' <summary>
    ''' Shared so callers can build a FillByRow with exactly the column names and Int32 types that
    ''' LoadDefault looks for.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim table As New DataTable("Parameters")

        Dim column As DataColumn
        column = New DataColumn("intTransactionTypeID", GetType(System.Int32))
        table.Columns.Add(column)
        column = New DataColumn("intAssetID", GetType(System.Int32))
        table.Columns.Add(column)
        Return table
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub

    ''' <summary>
    ''' Activates the first row only when the grid has rows, which avoids indexing an empty
    ''' collection.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwTransactionByType.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwTransactionByType.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwTransactionByType.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Refills with the current editor values without checking the work item status, unlike the
    ''' command handlers.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

#End Region

#Region "Local Command Handlers"
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Paging is switched off so FillData fetches every row. The Finally block restores the
        ' previous setting even if FillData throws.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then

            Dim OldFillbyPage As Boolean

            OldFillbyPage = userControlDataGridvwTransactionByType.DataGrid.FillByPage
            userControlDataGridvwTransactionByType.DataGrid.FillByPage = False
            Try
                FillData()
            Finally

                'Se setea con el mismo valor con el que estaba el control
                userControlDataGridvwTransactionByType.DataGrid.FillByPage = OldFillbyPage
            End Try

        End If

    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Refills with the current paging setting, unlike FillAll.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The workbook is written only when the user confirms a file name, and the file is
            ' then opened with whatever program the shell associates with .xls.
            Using saveFileDialog1 As New System.Windows.Forms.SaveFileDialog
            saveFileDialog1.DefaultExt = "xls"
            saveFileDialog1.Filter = "Excel file (*.xls)|*.xls"
            If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Using Exporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                Exporter.Export(userControlDataGridvwTransactionByType.DataGrid, saveFileDialog1.FileName)
                End Using
                System.Diagnostics.Process.Start(saveFileDialog1.FileName)
            End If
            End Using
        End If
    End Sub


    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
       Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

    
        ' The print document is attached on first use only. This happens before the status check,
        ' so it also happens when the work item is not Active.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"

            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub


    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
     Public Sub SelectHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting DialogResult on the parent form closes a form shown modally. The host then reads
        ' SelectedRow.
        If InValidState() Then
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then

        End If
    End Sub

    Private Function InValidState() As Boolean
        ' True only when the work item is Active and the grid has a current row.
        Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not (CurrentDataRow Is Nothing)
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no current row. Otherwise the index is looked up in
            ' the grid control's DataView, and the underlying DataRow is returned.
            If userControlDataGridvwTransactionByType.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridvwTransactionByType.DataView.Item(userControlDataGridvwTransactionByType.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

End Class
End Namespace
