' A smart part that lists asset types in a read-only grid, filtered by three text parameters
' (supplier name, category description and type name), serving either as a work-with list or as a
' selection list. The host sets WorkWithMode and FillByRow before the control loads, because the
' Load handler reads both. On load the grid is locked against edits, a double-click handler is
' chosen by mode, and LoadDefault copies any preset values into the parameter boxes; if any were
' preset, a paged fill runs at once. FillData passes the box texts to the grid control, fills it
' and hands the resulting DataSet to the controller's work item. The command handlers act only
' while that work item is Active, and Select stores the current row and closes the parent dialog
' with OK.
Imports Microsoft.VisualBasic
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinMaskedEdit
Imports System.Data.SqlClient
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI
Imports ZenlaRix

Imports DeKlarit.Win.Helper
Imports System.Windows.Forms
Namespace SmartParts
<SmartPart()> Public Class sAssetTypeUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

    ''' <summary>
    ''' Chosen by the host through WorkWithMode; it decides the title, which double-click handler
    ''' Load attaches, and which work item type FillData casts to.
    ''' </summary>
    Dim m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler and read by the caller through SelectedRow; it stays Nothing until
    ''' a selection succeeds.
    ''' </summary>
    Dim m_RowSelected As DataRow
    Dim m_FillByMethod As String = ""
    ''' <summary>
    ''' Row whose non-null values preset the filter parameters in LoadDefault; Nothing means no
    ''' presets.
    ''' </summary>
    Dim m_FillByRow As DataRow
    Dim infoProvider As SmartPartInfoProvider
    Dim m_Controller As eaAssetTypeController
    ''' <summary>
    ''' Set True by LoadDefault when at least one parameter came from m_FillByRow; Load then fills
    ''' the grid right away instead of waiting for a Refresh or FillAll command.
    ''' </summary>
    Dim parameterSeted As Boolean

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.sAssetTypeDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.sAssetTypeDescription)
        ' The provider holds the single info item built above, and GetSmartPartInfo delegates to
        ' it.
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler CType(Me.userControlDataGridsAssetType.DataGrid, Deklarit.Controls.DeKlaritDataGrid).AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Me.Localize()
    End Sub

    ''' <summary>
    ''' Only the label captions come from resources here; the text box contents are set in
    ''' LoadDefault.
    ''' </summary>
    Private Sub Localize()
        Me.label1strSupplierName.Text = StringResources.sAssetTypestrSupplierNameParameter
        Me.label1strCategoryDescription.Text = StringResources.sAssetTypestrCategoryDescriptionParameter
        Me.label1strTypeName.Text = StringResources.sAssetTypestrTypeNameParameter
    End Sub

#End Region


#Region "ISmartPartInfoProvider"
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

    ''' <summary>
    ''' CreateNew makes the builder create a fresh controller and inject it here;
    ''' AddSelectedRowProviderService and every command handler dereference m_Controller, so they
    ''' rely on this injection.
    ''' </summary>
    <CreateNew()> Public Property Controller() As eaAssetTypeController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetTypeController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is already set; the service wraps this grid
    ''' and is registered in the controller's work item under ISelectedRowsProviderService.
    ''' </summary>
    <OnBuiltUp()> Public Sub AddSelectedRowProviderService()
        Dim Service As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of sAssetTypeDataSet)
        Service = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of sAssetTypeDataSet)(Me.userControlDataGridsAssetType.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), Service)
    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' Must be set before the control loads, since Load picks the double-click behaviour from it;
    ''' setting it also rebuilds the title.
    ''' </summary>
    WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the control loads so LoadDefault can preset and hide the matching
    ''' parameter boxes.
    ''' </summary>
    WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property
#End Region

#Region "Private Procedures"

    ''' <summary>
    ''' The title is the Select or Workwith resource followed by " eaAssetType ", and Description
    ''' copies it so ShowMessage uses the same caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAssetType ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAssetType ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' In Select mode a plain double-click anywhere on the grid acts as the Select command; in any
    ''' other mode a row double-click goes to an empty handler. Delete, update and add-new are
    ''' turned off, while row filtering, group-by and single-column header sorting are turned on.
    ''' </summary>
    Private Sub sAssetTypeUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler CType(Me.userControlDataGridsAssetType.DataGrid, Deklarit.Controls.DeKlaritDataGrid).DoubleClick, AddressOf Select_Click
        Else
            AddHandler CType(Me.userControlDataGridsAssetType.DataGrid, Deklarit.Controls.DeKlaritDataGrid).DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If
        Me.userControlDataGridsAssetType.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGridsAssetType.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        CType(Me.userControlDataGridsAssetType.DataGrid, Deklarit.Controls.DeKlaritDataGrid).DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

        userControlDataGridsAssetType.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGridsAssetType.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        userControlDataGridsAssetType.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' LoadDefault has to run first because it is what sets parameterSeted.
        LoadDefault()
        If Me.parameterSeted Then
            ' Paged filling is used for the automatic load; FillAll turns it off temporarily to
            ' fetch every row.
            Me.userControlDataGridsAssetType.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub

    ''' <summary>
    ''' Clears the three boxes, then, for each of the three columns that exists in m_FillByRow and
    ''' is not DBNull, converts the value to the column's data type into the box and hides the box
    ''' and its label so the preset cannot be changed. Each such value is appended to txt as a
    ''' comma, the value, and a space.
    ''' </summary>
    Private Sub LoadDefault()
        ' reset default values
        Me.textstrSupplierName.Text = ""
        Me.textstrCategoryDescription.Text = ""
        Me.textstrTypeName.Text = ""

        If m_FillByRow IsNot Nothing Then
            Dim txt As String = ""
            If m_FillByRow.Table.Columns.Contains("strSupplierName") Then
                If Not m_FillByRow("strSupplierName") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrSupplierName, m_FillByRow("strSupplierName").ToString, m_FillByRow.Table.Columns.Item("strSupplierName").DataType)
                    Me.parameterSeted = True
                    Me.textstrSupplierName.Visible = False
                    Me.label1strSupplierName.Visible = False
                    txt = txt & "," & m_FillByRow("strSupplierName").ToString & " "
                End If
            End If
            If m_FillByRow.Table.Columns.Contains("strCategoryDescription") Then
                If Not m_FillByRow("strCategoryDescription") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrCategoryDescription, m_FillByRow("strCategoryDescription").ToString, m_FillByRow.Table.Columns.Item("strCategoryDescription").DataType)
                    Me.parameterSeted = True
                    Me.textstrCategoryDescription.Visible = False
                    Me.label1strCategoryDescription.Visible = False
                    txt = txt & "," & m_FillByRow("strCategoryDescription").ToString & " "
                End If
            End If
            If m_FillByRow.Table.Columns.Contains("strTypeName") Then
                If Not m_FillByRow("strTypeName") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrTypeName, m_FillByRow("strTypeName").ToString, m_FillByRow.Table.Columns.Item("strTypeName").DataType)
                    Me.parameterSeted = True
                    Me.textstrTypeName.Visible = False
                    Me.label1strTypeName.Visible = False
                    txt = txt & "," & m_FillByRow("strTypeName").ToString & " "
                End If
            End If
            ' txt always starts with a comma, which Substring(1) drops; for example, presets A and
            ' B give txt ",A ,B " and a title of the mode word, the For resource, then "A ,B ".
            If Me.parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select & " " & Deklarit.Resources.Resources.For & " " & txt.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & " " & Deklarit.Resources.Resources.For & " " & txt.Substring(1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attached to the grid's DoubleClick in Select mode; SelectHandler performs the state check.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Hidden preset boxes still hold their values, so presets keep filtering every refill. The
    ''' work item is cast to the selection-list type in Select mode and to the work-with type
    ''' otherwise, so a work item of another type throws InvalidCastException. Only
    ''' Deklarit.Exception is caught and shown to the user; other exceptions propagate.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Me.userControlDataGridsAssetType.ParameterstrSupplierName = textstrSupplierName.Text
            Me.userControlDataGridsAssetType.ParameterstrCategoryDescription = textstrCategoryDescription.Text
            Me.userControlDataGridsAssetType.ParameterstrTypeName = textstrTypeName.Text

            Me.userControlDataGridsAssetType.Fill()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, WorkItems.eaAssetTypeSelectionListWorkItem).DataSet = Me.userControlDataGridsAssetType.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, WorkItems.sAssetTypeWorkWithWorkItem).DataSet = Me.userControlDataGridsAssetType.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The caption is the mode title set by SetSmartPartInfoInformation.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selecting all text on entry lets typing replace the whole number.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numericEditor As UltraNumericEditor
        numericEditor = CType(sender, UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub


    ''' <summary>
    ''' NewRow builds a row with the parameter schema but does not add it to the table; its values
    ''' are the current box texts.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim parameterRow As DataRow
        Dim table As DataTable
        table = sAssetTypeUserControl.GetParameterDataTable()

        parameterRow = table.NewRow()
        parameterRow.Item("strSupplierName") = Me.textstrSupplierName.Text
        parameterRow.Item("strCategoryDescription") = Me.textstrCategoryDescription.Text
        parameterRow.Item("strTypeName") = Me.textstrTypeName.Text

        Return parameterRow
    End Function

    ''' <summary>
    ''' Shared so callers can get the parameter schema without an instance; the column names match
    ''' the ones LoadDefault looks for in FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim CodesTable As New DataTable("Parameters")
        Dim Column As DataColumn
        Column = New DataColumn("strSupplierName", GetType(String))
        CodesTable.Columns.Add(Column)
        Column = New DataColumn("strCategoryDescription", GetType(String))
        CodesTable.Columns.Add(Column)
        Column = New DataColumn("strTypeName", GetType(String))
        CodesTable.Columns.Add(Column)
        Return CodesTable
    End Function

#End Region

#Region "Private Component Events"
    ''' <summary>
    ''' Empty, so in work-with mode a row double-click has no effect.
    ''' </summary>
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()
    End Sub

    ''' <summary>
    ''' Activates the first grid row when the grid has at least one.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGridsAssetType.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridsAssetType.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridsAssetType.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Notification"

    ''' <summary>
    ''' Its event-handler signature lets it be attached to component notifications; it refills using
    ''' the current parameter texts.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' Turns off paging so the full result loads, and the Finally block restores the previous
    ''' setting even when FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' disable FillByPage for load all data
            Dim oldValue As Boolean = Me.userControlDataGridsAssetType.DataGrid.FillByPage
            Me.userControlDataGridsAssetType.DataGrid.FillByPage = False
            Try
                Me.FillData()
            Finally
                Me.userControlDataGridsAssetType.DataGrid.FillByPage = oldValue
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ignored unless the controller's work item is Active.
    ''' </summary>
    <LocalCommandHandler("Refresh")> Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    ''' <summary>
    ''' Asks for an .xls path, exports the grid as currently displayed, then starts the saved file
    ''' through the shell so it opens in the application associated with it. Cancelling the dialog
    ''' does nothing.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using saveFileDialog1 As New SaveFileDialog
            saveFileDialog1.DefaultExt = "xls"
            saveFileDialog1.Filter = "Excel file (*.xls)|*.xls"

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Using excelExporter1 As New UltraGridExcelExporter
                excelExporter1.Export(Me.userControlDataGridsAssetType.DataGrid, saveFileDialog1.FileName)
                End Using
                Diagnostics.Process.Start(saveFileDialog1.FileName)
            End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' On the first call, the grid print document is attached to the preview dialog and its names
    ''' are blanked. That setup runs even when the work item is inactive, but the preview is shown
    ''' only while it is Active.
    ''' </summary>
    <LocalCommandHandler("Print")> Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless the work item is Active and a grid row is current.
    ''' </summary>
    <LocalCommandHandler("Select")> Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' The row is stored before DialogResult is set, because setting DialogResult to OK
            ' closes the modal parent form and the caller then reads SelectedRow.
            m_RowSelected = CurrentDataRow()
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' The check has an empty body, so activating a row has no effect here.
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurrentDataRow IsNot Nothing Then
        End If
    End Sub

#End Region


#Region "Utils"
    ''' <summary>
    ''' True only when the work item is Active and the grid has a current row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
    End Function

    ''' <summary>
    ''' A CurrentRowIndex of -1 means no current row and yields Nothing; otherwise the grid's index
    ''' is used to look up the DataView item, and that item's underlying DataRow is returned.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGridsAssetType.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridsAssetType.DataView.Item(Me.userControlDataGridsAssetType.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region


End Class
End Namespace
