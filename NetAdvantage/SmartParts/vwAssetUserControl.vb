' Shows asset records in a read-only grid, filtered by an asset number and a disposed flag, as a
' smart part in either selection or work-with mode. The host sets WorkWithMode and FillByRow,
' which drive the smart part title and, when the control loads, the preset filter values. On load,
' LoadDefault copies any non-null preset values into the filter editors and hides them; if at
' least one was set, FillData runs at once. FillData pushes the editor values into the grid
' control, fills it, and gives the resulting DataSet to the controller's work item, whose type
' depends on the mode. The command handlers act only while that work item is active; Select stores
' the current row and sets the parent form's DialogResult to OK.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.IO

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Printing

Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Resources
Imports DeKlarit.Win.Helper
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports ZenlaRix

Namespace SmartParts
<SmartPart()> _
Public Class vwAssetUserControl
    Implements ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    ''' <summary>
    ''' Its Title and Description are rewritten by SetSmartPartInfoInformation, and ShowMessage uses
    ''' the Description as the message box caption.
    ''' </summary>
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Assigned only in SelectHandler, so SelectedRow returns Nothing until a selection succeeds.
    ''' </summary>
    Dim m_RowSelected As DataRow
    Dim m_FillByMethod As String = ""
    Dim m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    Private m_Controller As eaAssetController
    ''' <summary>
    ''' Set to True by LoadDefault when FillByRow supplies at least one non-null filter value, and
    ''' never set back to False in this class; it decides whether loading performs an initial fill.
    ''' </summary>
    Private parameterSeted As Boolean
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        'Setting the SmartPartInfo information
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwAssetDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwAssetDescription)
        ' GetSmartPartInfo answers from this provider, whose single item is smartPartInfo1.
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        'We want to know when we row gets activate in order to set the value selected
        AddHandler userControlDataGridvwAsset.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Localize()
    End Sub
    Private Sub Localize()
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.ControlBase).Text = StringResources.vwAssetstrAssetNoParameter
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.ControlBase).Text = StringResources.vwAssetboolIsDisposedParameter
    End Sub

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ''' <summary>
    ''' The CreateNew attribute has ObjectBuilder create and inject a new controller.
    ''' AddSelectedRowProviderService, FillData and the command handlers all dereference
    ''' m_Controller, so it must be set before they run.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As eaAssetController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Registers a service over this grid under the ISelectedRowsProviderService key in the
    ''' controller's work item. Other parts can then read the grid's selected rows through that key.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwAssetDataSet)(userControlDataGridvwAsset.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), service)
    End Sub

    'Used to know is the grid in work with or selection mode
    'in order to set the default action double click\enter
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            ' The title depends on the mode, so it is rebuilt whenever the mode changes.
            m_WorkWithMode = Value
            ' Setting the SmartPartInfo information
            SetSmartPartInfoInformation()
        End Set
    End Property
    'To select the kind of the query
    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property
    'if work with mode is not selecting, when the dataset is filling passing
    'the selected row from the general vwAssetWorkWith
    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            ' Only stored here; LoadDefault reads it later, so it must be set before the load code
            ' runs to affect the initial filters.
            m_FillByRow = Value
            ' Setting the SmartPartInfo information
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In Select mode the title is the Select resource text followed by " eaAsset "; every other
    ''' mode uses the Workwith resource. The description is kept identical to the title.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    Private Sub vwAssetUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The mode decides the double-click action: Select mode wires a plain DoubleClick to
        ' Select_Click, other modes wire DoubleClickRow. AddHandler runs on every call, so running
        ' this twice attaches the handler twice.
        If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
            AddHandler userControlDataGridvwAsset.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwAsset.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        'Configure the grid as a read only grid and the data needs to be filled throw code
        userControlDataGridvwAsset.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGridvwAsset.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGridvwAsset.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No

        ' Row filtering, Outlook-style group-by and single-column header sorting let users narrow
        ' and arrange the read-only results on screen.
        userControlDataGridvwAsset.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGridvwAsset.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        userControlDataGridvwAsset.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        ' Must run before the check below because LoadDefault is what sets parameterSeted.
        LoadDefault()

        'If some parameter has been seted then perform the initial fill
        If parameterSeted Then
            ' The initial fill runs with FillByPage on; FillAll turns it off temporarily when
            ' everything must be loaded.
            userControlDataGridvwAsset.DataGrid.FillByPage = True
            Me.FillData()
        End If
    End Sub
    Private Sub LoadDefault()
        ' Only the asset number is cleared here; the disposed checkbox keeps whatever state it
        ' already has unless FillByRow supplies a value.
        Me.textstrAssetNo.Text = ""

        If Not m_FillByRow Is Nothing Then
            Dim strCaption As String = ""
            ' A column is used only if the row's table has it and its value is not DBNull. Each
            ' used value becomes a fixed filter: its editor and label are hidden so the user
            ' cannot change it, and ",value " is appended to the caption.
            If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso Not m_FillByRow("strAssetNo") Is DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetNo, m_FillByRow("strAssetNo").ToString(), m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                Me.textstrAssetNo.Visible = False
                Me.label1strAssetNo.Visible = False
                strCaption &= "," & m_FillByRow("strAssetNo").ToString() & " "
            End If
            If m_FillByRow.Table.Columns.Contains("boolIsDisposed") AndAlso Not m_FillByRow("boolIsDisposed") Is DBNull.Value Then
                FormHelperClass.SetValue(Me.checkboolIsDisposed, m_FillByRow("boolIsDisposed").ToString(), m_FillByRow.Table.Columns("boolIsDisposed").DataType)
                parameterSeted = True
                Me.checkboolIsDisposed.Visible = False
                Me.label1boolIsDisposed.Visible = False
                strCaption &= "," & m_FillByRow("boolIsDisposed").ToString() & " "
            End If
            ' Example: strAssetNo "A1" and boolIsDisposed True give strCaption ",A1 ,True ";
            ' Substring(1) drops the leading comma, giving "A1 ,True ".
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Text = Deklarit.Resources.Resources.Select & "vwAsset " & Deklarit.Resources.Resources.For & " " & strCaption.Substring(1)
                Else
                    Text = Deklarit.Resources.Resources.Workwith & "vwAsset " & Deklarit.Resources.Resources.For & " " & strCaption.Substring(1)
                End If
            End If
        End If
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Reads the current editor values at call time, so visible or hidden preset filters apply
    ''' alike. Only Deklarit.Exception is caught and shown; any other exception, including a failed
    ''' work item cast, propagates to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            'set parameter values
            Me.userControlDataGridvwAsset.ParameterstrAssetNo = Me.textstrAssetNo.Text
            Me.userControlDataGridvwAsset.ParameterboolIsDisposed = Me.checkboolIsDisposed.Checked
            Me.userControlDataGridvwAsset.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' Select mode expects the work item to be an eaAssetSelectionListWorkItem, and
                ' other modes a vwAssetWorkWithWorkItem; the filled DataSet is published there.
                CType(m_Controller.WorkItem, eaAssetSelectionListWorkItem).DataSet = Me.userControlDataGridvwAsset.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, vwAssetWorkWithWorkItem).DataSet = Me.userControlDataGridvwAsset.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender must be an UltraNumericEditor or the cast throws; selecting all text makes
        ' typing replace the whole value on entry.
        Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a detached row with the current filter values: NewRow uses the table's schema but
    ''' does not add the row to the table.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim oParameterTable As DataTable = GetParameterDataTable()
        Dim oParameterRow As DataRow = oParameterTable.NewRow()
        oParameterRow("strAssetNo") = Me.textstrAssetNo.Text
        oParameterRow("boolIsDisposed") = Me.checkboolIsDisposed.Checked
        Return oParameterRow
    End Function
    ''' <summary>
    ''' Creates a new table on each call whose two columns, strAssetNo (String) and boolIsDisposed
    ''' (Boolean), use the same names that LoadDefault looks up in FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim oParameterTable As DataTable = New DataTable("Parameters")
        Dim oColumn As DataColumn

        oColumn = New DataColumn("strAssetNo", GetType(String))
        oParameterTable.Columns.Add(oColumn)

        oColumn = New DataColumn("boolIsDisposed", GetType(Boolean))
        oParameterTable.Columns.Add(oColumn)

        Return oParameterTable
    End Function
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
    End Sub
    Private Sub DefaultAction()
    End Sub

    Private Sub DataGrid_SetFocus()
        ' Checking Count first avoids indexing an empty row collection; when rows exist, the first
        ' one becomes the active row.
        If userControlDataGridvwAsset.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwAsset.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwAsset.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Unlike RefreshHandler, this refills without checking the work item status.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        Me.FillData()
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The paging flag is saved and cleared so that FillData loads every row. The Finally
            ' block restores it even when FillData throws.
            Dim FillByPageSet As Boolean = userControlDataGridvwAsset.DataGrid.FillByPage
            userControlDataGridvwAsset.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwAsset.DataGrid.FillByPage = FillByPageSet
            End Try
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Refills with the current filter values, but only while the work item is active.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then Me.FillData()
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' If the dialog is cancelled, nothing is exported. On OK, the grid is written to the
            ' chosen .xls file, the exporter is disposed, and the file is then opened with
            ' Process.Start.
            Using saveFileDialog As New SaveFileDialog
            saveFileDialog.DefaultExt = "xls"
            saveFileDialog.Filter = "Excel file (*.xls)|*.xls"
            If saveFileDialog.ShowDialog = DialogResult.OK Then
                Using excelExporter As New UltraGridExcelExporter
                excelExporter.Export(userControlDataGridvwAsset.DataGrid, saveFileDialog.FileName)
                End Using
                System.Diagnostics.Process.Start(saveFileDialog.FileName)
            End If
            End Using
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview dialog is set up only on first use, when it has no document; later calls
        ' reuse it. This setup runs even when the work item is inactive, but the dialog is shown
        ' only when it is active.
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
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Proceeds only with an active work item and a current row. The row is kept for
        ' SelectedRow before the parent form's DialogResult is set to OK.
        If InValidState() Then
            ' The row comes from CurrentDataRow.
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then
        End If
    End Sub
    Private Function InValidState() As Boolean
        ' The name reads as "is valid state": it returns True only when the work item is active
        ' and the grid has a current row.
        Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing)
    End Function
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no current row. Any other value is used as a position
            ' in the DataView; for example, index 2 returns DataView(2).Row.
            If userControlDataGridvwAsset.DataGrid.CurrentRowIndex = -1 Then Return Nothing
            Return userControlDataGridvwAsset.DataView(userControlDataGridvwAsset.DataGrid.CurrentRowIndex).Row
        End Get
    End Property
End Class
End Namespace
