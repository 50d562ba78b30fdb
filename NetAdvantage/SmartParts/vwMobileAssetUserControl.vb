' Lists mobile asset records in a grid filtered by an asset number, either as a selection dialog
' that hands back one chosen row or as a work-with screen. The hosting code sets WorkWithMode and
' FillByRow, and the controller is injected before the part is built up. When the load handler
' runs, it wires the double-click behaviour for the current mode, makes the grid read-only and
' copies any asset number from FillByRow into the filter. If such a number was found, it fills the
' grid at once. Refresh, FillAll, ExportExcel, Print and Select commands then act through FillData
' and the grid, mostly only while the controller's WorkItem is Active.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports WinHelper = Deklarit.Win.Helper
Imports Deklarit.Resources
Imports ZenlaRix
Imports System.Diagnostics

Namespace SmartParts
    <SmartPart()> _
    Partial Public Class vwMobileAssetUserControl
        Implements ISmartPartInfoProvider, IFilteredView
#Region "Fields"
        ''' <summary>
        ''' Holds the title and description for the workspace. The same instance sits in
        ''' infoProvider, so later title changes reach GetSmartPartInfo callers, and ShowMessage
        ''' uses its Description as the message box caption.
        ''' </summary>
        Private smartPartInfo1 As SmartPartInfo

        ''' <summary>
        ''' Decides select versus work-with behaviour. It is read by the load handler, LoadDefault
        ''' and FillData, so it must be set before the control loads.
        ''' </summary>
        Private m_WorkWithMode As WorkWithMode
        ''' <summary>
        ''' Set only by SelectHandler and exposed through SelectedRow. It stays Nothing until a row
        ''' has been selected.
        ''' </summary>
        Private m_RowSelected As DataRow
        Private m_FillByMethod As String = ""
        ''' <summary>
        ''' Row supplied by the caller. If its strAssetNo column exists and is not DBNull, that
        ''' value fixes the filter.
        ''' </summary>
        Private m_FillByRow As DataRow
        Private infoProvider As SmartPartInfoProvider
        Private m_Controller As Controllers.eaMobileNewAssetController
        ''' <summary>
        ''' Becomes True only in LoadDefault, once an asset number is taken from FillByRow. It
        ''' decides whether the grid fills automatically on load, and nothing here sets it back to
        ''' False.
        ''' </summary>
        Private parameterSeted As Boolean

#End Region

        Public Sub New()
            InitializeComponent()
            ' Title and description both combine a resource prefix with the view description.
            ' SetSmartPartInfoInformation later overwrites them when the mode or fill row is set.
            smartPartInfo1 = New SmartPartInfo(Resources.Providerfor & " " & StringResources.vwMobileAssetDescription, Resources.WorkWithTitle & " " & StringResources.vwMobileAssetDescription)
            infoProvider = New SmartPartInfoProvider()
            infoProvider.Items.Add(smartPartInfo1)
            AddHandler userControlDataGridvwMobileAsset.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Localize()
        End Sub
        Private Sub Localize()
            label1strAssetNo.Text = StringResources.vwMobileAssetstrAssetNoParameter
        End Sub
        Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            ' The lookup is delegated to infoProvider, which holds smartPartInfo1.
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function
        ''' <summary>
        ''' With CreateNew, the object builder creates a fresh controller when building this part,
        ''' so m_Controller is set before OnBuiltUp runs.
        ''' </summary>
        <CreateNew()> _
        Public Property Controller() As Controllers.eaMobileNewAssetController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As Controllers.eaMobileNewAssetController)
                m_Controller = Value
            End Set
        End Property
        ''' <summary>
        ''' Runs after injection, so m_Controller is usable here. It registers a selected-rows
        ''' service over this grid in the controller's WorkItem, so other parts can read the grid's
        ''' selection.
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
            Dim selRowsProvider As New UltraGridSelectedRowsProviderService(Of vwMobileAssetDataSet)(userControlDataGridvwMobileAsset.DataGrid)
            m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selRowsProvider)
        End Sub
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                ' Both this setter and FillByRow refresh the title, so it reflects the mode in
                ' effect at the latest of these calls.
                SetSmartPartInfoInformation()
            End Set
        End Property
        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property
        Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As System.Data.DataRow)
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
        ''' In Select mode the title becomes the Select resource text followed by " eaMobileNewAsset
        ''' ", otherwise the Workwith text. The description is then made identical to the title.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                smartPartInfo1.Title = String.Format("{0} eaMobileNewAsset ", Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} eaMobileNewAsset ", Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub
        Private Sub vwMobileAssetUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim bSelectMode As Boolean = (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select)
            ' In select mode, a double-click anywhere on the grid goes through Select_Click to
            ' SelectHandler, which closes the dialog with the current row.
            If bSelectMode Then
                AddHandler userControlDataGridvwMobileAsset.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridvwMobileAsset.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If
            ' The grid is display-only (no delete, update or add-new), but rows can still be
            ' filtered, grouped Outlook-style, and sorted by one column via header clicks.
            userControlDataGridvwMobileAsset.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            userControlDataGridvwMobileAsset.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            userControlDataGridvwMobileAsset.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            userControlDataGridvwMobileAsset.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            userControlDataGridvwMobileAsset.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            userControlDataGridvwMobileAsset.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle
            ' LoadDefault must run before the check below, because it is the only place that sets
            ' parameterSeted.
            LoadDefault()
            If parameterSeted Then
                ' The automatic fill loads by page. FillAll switches paging off temporarily to
                ' load everything.
                userControlDataGridvwMobileAsset.DataGrid.FillByPage = True
                FillData()
            End If
        End Sub
        Private Sub LoadDefault()
            ' The box is cleared first. If FillByRow is Nothing, lacks the column, or holds
            ' DBNull, the filter stays empty and no automatic fill happens.
            textstrAssetNo.Text = ""
            If Not m_FillByRow Is Nothing Then
                Dim strInfoMsg As String = ""

                If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso m_FillByRow("strAssetNo") IsNot DBNull.Value Then
                    ' The value is converted using the column's DataType. The input and its label
                    ' are then hidden, because the filter is fixed by the caller.
                    FormHelperClass.SetValue(textstrAssetNo, m_FillByRow("strAssetNo").ToString(), m_FillByRow.Table.Columns("strAssetNo").DataType)
                    parameterSeted = True
                    textstrAssetNo.Visible = False
                    label1strAssetNo.Visible = False
                    strInfoMsg &= "," & m_FillByRow("strAssetNo").ToString() & " "
                End If
                If parameterSeted Then
                    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                        ' strInfoMsg always starts with "," here, because the flag is set only next
                        ' to the append. Substring(1) drops that comma, e.g. asset "A1" gives ",A1
                        ' " and then "A1 ".
                        Me.Text = Resources.Select & "vwMobileAsset " & Resources.For & " " & strInfoMsg.Substring(1)
                    Else
                        Me.Text = Resources.Workwith & "vwMobileAsset " & Resources.For & " " & strInfoMsg.Substring(1)
                    End If
                End If
            End If
        End Sub
        Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            SelectHandler(sender, e)
        End Sub
        ''' <summary>
        ''' Passes the text box value as the strAssetNo parameter, fills the grid, then stores the
        ''' filled DataSet on the WorkItem. The cast uses the selection-list work item type in
        ''' Select mode and the work-with type otherwise, so DirectCast throws if the WorkItem is of
        ''' the other type. Only Deklarit.Exception is caught and shown, so other exceptions
        ''' propagate to the caller.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                userControlDataGridvwMobileAsset.ParameterstrAssetNo = textstrAssetNo.Text
                userControlDataGridvwMobileAsset.Fill()
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    DirectCast(Me.m_Controller.WorkItem, Workitems.eaMobileNewAssetSelectionListWorkItem).DataSet = userControlDataGridvwMobileAsset.DataView.Table.DataSet
                Else
                    DirectCast(Me.m_Controller.WorkItem, Workitems.vwMobileAssetWorkWithWorkItem).DataSet = userControlDataGridvwMobileAsset.DataView.Table.DataSet
                End If
            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)
            End Try
        End Sub
        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The cast assumes the handler is attached only to UltraNumericEditor controls.
            ' Selecting all lets typing replace the whole value.
            Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
            numericEditor.SelectAll()
        End Sub
        ''' <summary>
        ''' Builds a detached row from GetParameterDataTable carrying the current filter text. The
        ''' row is never added to its table.
        ''' </summary>
        Private Function GetParameterRow() As DataRow
            Dim dt As DataTable = GetParameterDataTable()
            Dim dr As DataRow
            dr = dt.NewRow
            dr("strAssetNo") = textstrAssetNo.Text

            Return dr
        End Function
        ''' <summary>
        ''' Shared, so it can be used without an instance. Its single string column uses the same
        ''' name FillByRow is checked for.
        ''' </summary>
        Shared Function GetParameterDataTable() As DataTable
            Dim t As New Data.DataTable("Parameters")

            Dim col As Data.DataColumn
            col = New Data.DataColumn("strAssetNo", GetType(System.String))
            t.Columns.Add(col)
            Return t
        End Function

        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        End Sub
        Private Sub DefaultAction()

        End Sub
        Private Sub DataGrid_SetFocus()
            ' Activates the first row only when the grid has at least one row.
            If userControlDataGridvwMobileAsset.DataGrid.Rows.Count > 0 AndAlso userControlDataGridvwMobileAsset.DataGrid.Rows(0) IsNot Nothing Then
                userControlDataGridvwMobileAsset.DataGrid.Rows(0).Activate()
            End If
        End Sub
        ''' <summary>
        ''' The signature fits a component event, so it can be attached as a handler and simply
        ''' refills.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            FillData()
        End Sub
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)

            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' The caller's paging setting is saved, paging is turned off so every row loads,
                ' and the Finally block restores the setting even if FillData throws.
                Dim fillByPageSetInForm As Boolean = userControlDataGridvwMobileAsset.DataGrid.FillByPage
                userControlDataGridvwMobileAsset.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    userControlDataGridvwMobileAsset.DataGrid.FillByPage = fillByPageSetInForm
                End Try
            End If
        End Sub
        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' As in the other command handlers, nothing happens unless the WorkItem is Active.
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub
        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' If the user cancels the save dialog, nothing is exported. Otherwise the grid is
                ' written to the chosen path, and Process.Start opens that file with the
                ' application the shell associates with it.
                Using dlgSave As New SaveFileDialog
                dlgSave.DefaultExt = "xls"
                dlgSave.Filter = "Excel file (*.xls)|*.xls"
                If dlgSave.ShowDialog() = DialogResult.OK Then
                    Using obj As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                    obj.Export(Me.userControlDataGridvwMobileAsset.DataGrid, dlgSave.FileName)
                    End Using
                    System.Diagnostics.Process.Start(dlgSave.FileName)
                End If
                End Using
            End If
        End Sub
        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The print document is attached on the first call only. This setup runs even when the
            ' WorkItem is inactive, but the preview is shown only when it is Active.
            If IsNothing(ultraPrintPreviewDialog1.Document) Then
                ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ultraPrintPreviewDialog1.ShowDialog(Me)
            End If

        End Sub
        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Guardamos el Row seleccionado y cerramos el Form.
            If InValidState() Then
                ' The row is stored before the dialog result is set. Setting
                ' ParentForm.DialogResult closes a modal parent form, so the caller can read
                ' SelectedRow afterwards.
                m_RowSelected = CurrentDataRow
                ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not CurrentDataRow Is Nothing Then
            End If
        End Sub

        Private Function InValidState() As Boolean
            ' Returns True when the state is valid: the WorkItem is Active and the grid has a
            ' current row.
            Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing)
        End Function
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' A CurrentRowIndex of -1 means no current row. Otherwise, the index is used to
                ' pick the row at that position in the DataView.
                If userControlDataGridvwMobileAsset.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return userControlDataGridvwMobileAsset.DataView(userControlDataGridvwMobileAsset.DataGrid.CurrentRowIndex).Row
            End Get
        End Property

    End Class

End Namespace
