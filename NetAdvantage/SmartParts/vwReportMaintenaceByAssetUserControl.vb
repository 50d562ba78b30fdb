' A user control shows a read-only, filterable grid of maintenance report rows for one asset
' number, and a composite UI host places it as a smart part. The host sets WorkWithMode, FillByRow
' and FillMethod before the control loads. At load, LoadDefault copies the asset number from
' FillByRow into a hidden parameter box, and the grid fills automatically only if that value was
' applied. FillData passes the box's text to the grid control as its parameter, fills the grid,
' and hands the resulting DataSet to the controller's work item. The command handlers act only
' while that work item is active, and Select records the current row and closes the modal parent
' form with OK.
Imports Deklarit.Exception
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services

Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports System.Windows.Forms

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Imports ZenlaRix

Namespace SmartParts
<SmartPart()> _
Public Class vwReportMaintenaceByAssetUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

    ''' <summary>
    ''' The workspace shows this title and description. SetSmartPartInfoInformation rewrites both
    ''' when the mode or the filter row changes, and ShowMessage uses the Description as its message
    ''' box caption.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo

#Region " Constructors and Destructor "

    ''' <summary>
    ''' Creates a new vwReportMaintenaceByAssetUserControl class.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Required for Windows Form Designer support
        InitializeComponent()


        ' The initial description and title join shared resource prefixes to the view's localized
        ' description. The entry is added to infoProvider so that GetSmartPartInfo can return it.
        Me.smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwReportMaintenaceByAssetDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwReportMaintenaceByAssetDescription)
        Me.infoProvider = New SmartPartInfoProvider()
        Me.infoProvider.Items.Add(Me.smartPartInfo1)

        ' Row activation is subscribed once here. The double-click handlers are chosen at load
        ' instead, because they depend on the mode, which is set after construction.
        AddHandler Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        Localize()

    End Sub

#End Region

    Private Sub Localize()
        Me.label1strAssetNo.Text = StringResources.vwReportMaintenaceByAssetstrAssetNoParameter
    End Sub

#Region " ISmartPartInfoProvider Implementation "
    Public Function GetSmartPartInfo( _
        ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo

        ' Returns the entry in infoProvider that matches the requested info type, which is
        ' smartPartInfo1.
        Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

#Region " Members "
    Private infoProvider As SmartPartInfoProvider

    ''' <summary>
    ''' The builder creates a fresh controller and injects it here. Every command handler and
    ''' FillData read m_Controller.WorkItem, so they depend on this injection having run.
    ''' </summary>
    <CreateNew()> _
  Public Property Controller() As vwReportMaintenaceByAssetController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As vwReportMaintenaceByAssetController)
            Me.m_Controller = Value
        End Set
    End Property

    Private m_Controller As vwReportMaintenaceByAssetController

    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is already set at this point. The service is
    ''' registered in the work item under the interface type, so other parts can ask it for the
    ''' grid's selected rows.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New UltraGridSelectedRowsProviderService(Of vwReportMaintenaceByAssetDataSet)(Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
    End Sub
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Only SelectHandler sets this. Whoever opened the view in selection mode reads it back
    ''' through SelectedRow.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' This row supplies the filter value. When it is Nothing, the view starts with an empty
    ''' parameter box and does not fill automatically.
    ''' </summary>
    Private m_FillByRow As DataRow

#End Region

#Region " IWorkingView Implementation "

    ''' <summary>
    ''' Both this setter and FillByRow refresh the title, so the host may set them in either order.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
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
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return Me.m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' The title does not include the filter value. For example, Selection mode yields the Select
    ''' resource followed by " vwReportMaintenaceByAsset ".
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        'Set SmartPartInfo Information
        If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection) Then
            smartPartInfo1.Title = String.Format("{0} vwReportMaintenaceByAsset ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} vwReportMaintenaceByAsset ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title

    End Sub

#End Region




#Region " Form Events "
    Private Sub vwReportMaintenaceByAssetUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)


        ' In Selection mode, a double-click anywhere on the grid runs the Select command. In other
        ' modes, a row double-click goes to DataGrid_DoubleClickRow.
        If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection) Then
            'HandleEvent Double CLick to execute Select command
            AddHandler Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If


        ' The grid is read-only: no delete, update or add. Users can still filter rows, group by
        ' dragging headers into the Outlook-style group area, and sort on a single column.
        Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        ' LoadDefault must run before this check, because it is the only place that sets
        ' parameterSeted.
        Me.LoadDefault()
        If (parameterSeted) Then
            ' The automatic fill loads by page. FillAll turns paging off for one fetch only.
            Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.FillByPage = True
            Me.FillData()

        End If


    End Sub



    ''' <summary>
    ''' Clears the parameter box first. If the filter row has a strAssetNo column with a non-null
    ''' value, it copies the value, converted through the column's DataType, hides the input and its
    ''' label, and builds the control's Text.
    ''' </summary>
    Private Sub LoadDefault()
        Me.textstrAssetNo.Text = ""

        If Not (Me.m_FillByRow Is Nothing) Then
            Dim WorkWithText As String = ""
            If Me.m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso Not Me.m_FillByRow("strAssetNo") Is DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetNo, Me.m_FillByRow("strAssetNo").ToString, Me.m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                'In WorkWith mode hide the parameter controls
                Me.textstrAssetNo.Visible = False
                Me.label1strAssetNo.Visible = False
                ' For asset value A1, WorkWithText becomes ",A1 ". Substring(1) below strips the
                ' leading comma and leaves "A1 ".
                WorkWithText &= "," & Me.m_FillByRow("strAssetNo").ToString & " "
            End If
            ' Text changes only when a value was applied. Otherwise the control keeps its existing
            ' text.
            If parameterSeted Then
                If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection) Then
                    Me.Text = String.Concat(Deklarit.Resources.Resources.Select, "vwReportMaintenaceByAsset ", Deklarit.Resources.Resources.For, " ", WorkWithText.Substring(1))
                Else
                    Me.Text = String.Concat(Deklarit.Resources.Resources.Workwith, "vwReportMaintenaceByAsset ", Deklarit.Resources.Resources.For, " ", WorkWithText.Substring(1))
                End If
            End If
        End If

    End Sub




    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectHandler(sender, e)
    End Sub
#End Region

#Region " Data Transfer "

    ''' <summary>
    ''' The parameter always comes from the text box, even when the box is hidden, so every fill
    ''' uses the box's current contents. After the fill, the work item receives the DataSet behind
    ''' the grid's view. Only the library's own exception type is caught and shown; other exceptions
    ''' propagate to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Me.userControlDataGridvwReportMaintenaceByAsset.ParameterstrAssetNo = Me.textstrAssetNo.Text


            Me.userControlDataGridvwReportMaintenaceByAsset.Fill()

            CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.vwReportMaintenaceByAssetWorkWithWorkItem).DataSet = Me.userControlDataGridvwReportMaintenaceByAsset.DataView.Table.DataSet

        Catch ex As Deklarit.Exception
            Me.ShowMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The message box uses the smart part description as its caption and an information icon.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


#End Region

#Region " Controls Events "

    ''' <summary>
    ''' Selecting all text on entry means that typing replaces the whole value.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub
#End Region

    ''' <summary>
    ''' NewRow creates a row with the parameter schema but does not add it to the table. The row
    ''' carries the current box text.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim myParameterTable As DataTable = GetParameterDataTable()
        Dim row As DataRow = myParameterTable.NewRow()

        row("strAssetNo") = Me.textstrAssetNo.Text
        Return row
    End Function

    ''' <summary>
    ''' Being Shared, this gives callers the parameter schema without an instance. It has one string
    ''' column, named the same as the column LoadDefault looks up in the filter row.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable

        Const strAssetNoColumn As String = "strAssetNo"
        Dim ParameterTable As New DataTable("Parameters")
        Dim strAssetNoColumnDataColumn As DataColumn = New DataColumn(strAssetNoColumn, GetType(String))
        ParameterTable.Columns.Add(strAssetNoColumnDataColumn)
        Return ParameterTable

    End Function

#Region " Grid Events and Methods "

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)

    End Sub

    Private Sub DefaultAction()

    End Sub


    ''' <summary>
    ''' Activates the first row only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' The ComponentEventArgs signature lets this be subscribed to an event to trigger a refetch.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        Me.FillData()
    End Sub

#End Region


#Region " CommandHandler "

    ''' <summary>
    ''' Turns paging off for one fetch. The Finally block restores the previous setting even when
    ''' FillData throws an exception it does not catch.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
 Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim oldFillByPage As Boolean = Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.FillByPage

            Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.FillByPage = False

            Try
                Me.FillData()

            Finally
                Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub


    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)

        If (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            Me.FillData()
        End If
    End Sub


    ''' <summary>
    ''' Writes the grid to the chosen .xls path and then opens the file with the shell's associated
    ''' application. If the user cancels the dialog, nothing happens.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active) Then

            Using fileNameDialog As SaveFileDialog = New SaveFileDialog

            fileNameDialog.DefaultExt = "xls"
            fileNameDialog.Filter = "Excel file (*.xls)|*.xls"

            If fileNameDialog.ShowDialog() = DialogResult.OK Then
                Using excelExpect As UltraGridExcelExporter = New UltraGridExcelExporter
                excelExpect.Export(Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid, fileNameDialog.FileName)
                End Using
                System.Diagnostics.Process.Start(fileNameDialog.FileName)
            End If
            End Using

        End If
        Return
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)

        ' The preview document is assigned on the first call only. This setup runs even when the
        ' work item is inactive, while the preview itself is shown only when the work item is
        ' active.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1

            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""

        End If

        If (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active) Then

            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub


    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ' Can be Nothing when the grid has no current row. Setting DialogResult, done only
            ' when there is a current row, closes the parent form when it is shown modally.
            Me.m_RowSelected = CurrentDataRow
            If Not Me.m_RowSelected Is Nothing Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub


    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)

        If Not Me.CurrentDataRow Is Nothing Then

        End If
    End Sub

    ''' <summary>
    ''' Returns True only while the work item is active and the grid has a current row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function

#End Region

#Region " Data Navigation Properties "

    ''' <summary>
    ''' Returns Nothing when the grid's current index is -1. Otherwise it returns the DataView row
    ''' at that same position.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridvwReportMaintenaceByAsset.DataView.Item(Me.userControlDataGridvwReportMaintenaceByAsset.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Only LoadDefault sets this, when it applies a filter value. The load handler reads it to
    ''' decide whether to fill automatically.
    ''' </summary>
    Private parameterSeted As Boolean


End Class
End Namespace
