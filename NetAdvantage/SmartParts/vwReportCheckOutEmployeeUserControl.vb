' A smart part view for vwReportCheckOutEmployee rows, shown either as a read-only browse view or
' as a picker that returns one row to a modal parent form. The constructor builds the
' SmartPartInfo and hooks row activation, and ObjectBuilder then injects a new controller and
' calls the OnBuiltUp method, which registers a selected-rows service in the controller's work
' item. Callers set WorkWithMode before the control loads, because Load uses it to choose the
' double-click behaviour. Load also locks the grid against editing and fills it a page at a time.
' Each fill hands the grid's DataSet to the work item. The command handlers act only while that
' work item is Active.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder

Namespace SmartParts
    <SmartPart()> _
    Partial Public Class vwReportCheckOutEmployeeUserControl
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfoProvider, IFilteredView

        ''' <summary>
        ''' This is the only item in infoProvider. Its title and description are rewritten whenever
        ''' WorkWithMode or FillByRow is set.
        ''' </summary>
        Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

#Region " Constructor "

        Public Sub New()
            MyBase.New()
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call
            smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + StringResources.vwReportCheckOutEmployeeDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwReportCheckOutEmployeeDescription)
            infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
            infoProvider.Items.Add(smartPartInfo1)
            ' The subscription can be made here because InitializeComponent has already created
            ' the inner grid control.
            AddHandler Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate
            Localize()
        End Sub

        Private Sub Localize()
            ' modify variables in smart part information                  
        End Sub

#End Region

#Region " Business Logic Properties "

        Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
            ' Requests are answered by the provider, whose only item is smartPartInfo1.
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

        Private infoProvider As SmartPartInfoProvider

        ''' <summary>
        ''' The Solution and Module Controllers have a property called vwReportCheckOutEmployeeController
        ''' Be sure to use that property instead of a local variable
        ''' </summary>
        <CreateNew()> _
        Public Property Controller() As NetAdvantage.Controllers.vwReportCheckOutEmployeeController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.vwReportCheckOutEmployeeController)
                m_Controller = Value
            End Set
        End Property

#End Region

#Region " Add service provider "

        ''' <summary>
        ''' For the commands Edit, Select and View. Also for Card if desired
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
            ' The service wraps the inner UltraGrid, typed by the view's DataSet. It is registered
            ' under ISelectedRowsProviderService so that other parts of the work item can ask for
            ' the selected rows. This runs after build-up, so m_Controller is already injected.
            Dim selectedRowProviderService As New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwReportCheckOutEmployeeDataSet)(Me.userControlDataGridvwReportCheckOutEmployee.DataGrid)
            m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowProviderService)
        End Sub

#End Region

#Region " Mode and FillBy methods "

        ''' <summary>
        ''' This is read in Load to decide how double-clicks are wired, so it must be set before the
        ''' control loads.
        ''' </summary>
        Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
        Private m_RowSelected As System.Data.DataRow
        Private m_FillByMethod As String = ""
        Private m_FillByRow As System.Data.DataRow

        ''' <summary>
        ''' Select or edit only
        ''' </summary>
        Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
            Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
                ' Setting the mode also retitles the smart part, so Select mode shows the Select
                ' prefix.
                m_WorkWithMode = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        ''' <summary>
        ''' You can pass in a method name to the FilteredView
        ''' </summary>
        Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' You can pass in a row that the user will use to filter by 
        ''' </summary>
        Public WriteOnly Property FillByRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
            Set(ByVal Value As System.Data.DataRow)
                m_FillByRow = Value
                ' The title depends only on the mode, so this call just reapplies the current
                ' mode's text.
                SetSmartPartInfoInformation()
            End Set
        End Property

        Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
            Get
                ' This is Nothing until SelectHandler stores the current row, and it keeps that
                ' row after the parent form closes.
                Return m_RowSelected
            End Get
        End Property

#End Region

#Region " SmartPartInfo "

        Private Sub SetSmartPartInfoInformation()
            ' The Select mode gets the Select prefix and every other mode gets Workwith. The
            ' description copies the title so that message box captions match it.
            If ((m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select)) Then
                smartPartInfo1.Title = String.Format("{0} vwReportCheckOutEmployee ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} vwReportCheckOutEmployee ", Deklarit.Resources.Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

#End Region

#Region " Control Logic "

        ''' <summary>
        ''' Handlers are attached once here. In Select mode a double-click anywhere on the grid
        ''' selects the current row; otherwise row double-clicks go to DataGrid_DoubleClickRow,
        ''' whose body is empty.
        ''' </summary>
        Private Sub vwReportCheckOutEmployeeUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                AddHandler Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If
            ' These settings make the grid read-only (no delete, update or add) while keeping row
            ' filtering, group-by columns and single-column header sorting.
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

            LoadDefault()

            ' Set the fill type if it is indicated
            Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.FillByPage = True
            ' Paging is forced on before the first fill, whatever the inner grid was set to.
            FillData()
        End Sub

        Private Sub LoadDefault()

        End Sub

#Region " DoubleClick and select "

        Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            SelectHandler(sender, e)
        End Sub

#End Region

#Region " Fill Data "

        Public Overridable Sub FillData()
            Try
                Me.userControlDataGridvwReportCheckOutEmployee.Fill()
                ' After the fill, the work item's DataSet points at the set that owns the grid's
                ' table. The cast raises InvalidCastException if the work item is of another type.
                ' Only the data-layer exception caught below becomes a message box, and any other
                ' exception propagates.
                CType(m_Controller.WorkItem, NetAdvantage.WorkItems.vwReportCheckOutEmployeeWorkWithWorkItem).DataSet = Me.userControlDataGridvwReportCheckOutEmployee.DataView.Table.DataSet
            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)
            End Try
        End Sub

#End Region

#Region " Show Message "

        Private Sub ShowMessage(ByVal msg As String)
            ' The caption uses the current description, so it follows the Select or Workwith
            ' title.
            System.Windows.Forms.MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region

#Region " Get fields Filtered "
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
            ' The cast assumes the handler is attached only to numeric editors. Selecting all
            ' makes typing replace the whole value.
            Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
            numericEditor.SelectAll()
        End Sub

        Private Function GetParameterRow() As System.Data.DataRow
            Return Nothing
        End Function

        Public Shared Function GetParameterDataTable() As System.Data.DataTable
            Return Nothing
        End Function
#End Region

#Region " Do Edit and Select "

        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

        End Sub

        Private Sub DefaultAction()

        End Sub

        Private Sub DataGrid_SetFocus()
            ' The row count guard keeps Rows(0) from being read on an empty grid. Activating row 0
            ' makes it the current row for CurrentDataRow.
            If (Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.Rows.Count > 0) AndAlso (Not Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.Rows(0) Is Nothing) Then
                Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.Rows(0).Activate()
            End If
        End Sub

        Private m_Controller As NetAdvantage.Controllers.vwReportCheckOutEmployeeController

#Region " Handle Grid Events "

        ''' <summary>
        ''' Unlike the Refresh command, this refills without checking the work item's status, and it
        ''' matches the signature of events that carry ComponentEventArgs.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
            FillData()
        End Sub

        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
            If (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) Then
                ' Paging is switched off so that FillData loads every row. The Finally block
                ' restores the previous setting even if the fill throws, so later refreshes keep
                ' paging.
                Dim currentFillByPage As Boolean = Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.FillByPage
                Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.FillByPage = currentFillByPage
                End Try
            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) Then
                ' This refill keeps the grid's current paging setting, unlike FillAll.
                FillData()
            End If
        End Sub

#Region " Export Excel "

        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) Then
                ' Both Using blocks dispose their objects. The export finishes and the exporter is
                ' disposed before Process.Start opens the file in the shell's associated program.
                Using saveDialog As New SaveFileDialog
                saveDialog.DefaultExt = "xls"
                saveDialog.Filter = "Excel file (*.xls)|*.xls"

                If saveDialog.ShowDialog() = DialogResult.OK Then
                    Using ultraGridEx As New UltraGridExcelExporter()
                    ' The export writes to the path chosen in the dialog, which the filter
                    ' restricts to the .xls extension.
                    ultraGridEx.Export(CType(Me.userControlDataGridvwReportCheckOutEmployee.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid), saveDialog.FileName)
                    End Using
                    System.Diagnostics.Process.Start(saveDialog.FileName)
                End If
                End Using
            End If
        End Sub
#End Region

#Region " Print "
        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The preview is set up lazily on the first Print, and the Document check makes this
            ' happen only once. It runs even when the work item is inactive, but the dialog is
            ' shown only when it is active.
            If (IsNothing(ultraPrintPreviewDialog1.Document)) Then
                ' Not Init before
                ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If
            If (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) Then
                ultraPrintPreviewDialog1.ShowDialog(Me)
            End If
        End Sub
#End Region

#End Region

#Region " Select Button "

        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            ' InValidState returns True when the work item is active and a row is current. The row
            ' is stored before DialogResult is set, so a caller reading SelectedRow after the form
            ' closes gets it.
            If InValidState() Then
                ' Setting DialogResult on a modal parent form closes it, so ParentForm must not be
                ' Nothing.
                m_RowSelected = CurrentDataRow
                Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End Sub

#End Region

#End Region

#Region " On Data Grid Row Change "

        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
            If (Not Me.CurrentDataRow Is Nothing) Then
            End If
        End Sub

#End Region

#Region " InValidState "

        Private Function InValidState() As Boolean
            ' For example, an active work item with CurrentRowIndex 3 gives True, while
            ' CurrentRowIndex -1 or any non-active status gives False.
            Return Not ((Me.m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active) OrElse (Me.CurrentDataRow Is Nothing))
        End Function

#End Region

#End Region

#Region " Working with state of the Smart Part "

#Region " CurrentDataRow "

        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                ' A value of -1 means no row is current. Any other index is applied to the inner
                ' control's DataView, so it follows that view's row order.
                If Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    Return Me.userControlDataGridvwReportCheckOutEmployee.DataView(Me.userControlDataGridvwReportCheckOutEmployee.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region

#End Region

    End Class
End Namespace
