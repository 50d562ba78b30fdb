' Shows site rows in a grid, either for picking one row (Select mode) or for browsing them
' (work-with mode). The host sets WorkWithMode and, optionally, FillByRow before the control
' loads, and both setters refresh the smart part title. On load the grid is made read-only and
' filterable, and LoadDefault copies a strSiteName filter from FillByRow into a hidden text box.
' FillData runs automatically only if that value was found. FillData passes the text box value to
' the grid as its parameter, fills it, and hands the resulting DataSet to the controller's work
' item, whose concrete type depends on the mode.
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Resources
Imports Deklarit.Win.Helper
Imports ZenlaRix
Imports NetAdvantage.WorkItems
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.BuilderStrategies


Namespace SmartParts

<SmartPart()> _
Public Class vwSiteUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These resource-based texts are placeholders until a mode or row is set;
        ' SetSmartPartInfoInformation then overwrites both Title and Description.
        smartPartInfo1 = New SmartPartInfo(Resources.Providerfor & " " & StringResources.vwSiteDescription, Resources.WorkWithTitle & " " & StringResources.vwSiteDescription)

        infoProvider = New SmartPartInfoProvider

        'Add any initialization after the InitializeComponent() call.
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler userControlDataGridvwSite.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        Me.Localize()
    End Sub
    Private Sub Localize()
        label1strSiteName.Text = StringResources.vwSitestrSiteNameParameter
    End Sub
    'UserControls need to declare this method to be SmartParts
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ''' <summary>
    ''' ObjectBuilder injects a newly created eaSiteController here when the control is built, so
    ''' m_Controller is Nothing before build-up.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaSiteController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaSiteController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs after injection, so m_Controller is already set. It registers the grid's selected rows
    ''' under ISelectedRowsProviderService in the controller's work item.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowsProviderService As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of vwSiteDataSet)(userControlDataGridvwSite.DataGrid)

        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedRowsProviderService)
    End Sub
    ''' <summary>
    ''' The title depends on the mode, so it is recomputed on every assignment.
    ''' </summary>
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

    ''' <summary>
    ''' LoadDefault reads this during Load, so it must be assigned before the control is loaded to
    ''' have any effect.
    ''' </summary>
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until SelectHandler succeeds.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' Description is copied from Title so that ShowMessage boxes use the same caption as the smart
    ''' part.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaSite ", Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaSite ", Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' In Select mode a double-click goes through Select_Click to SelectHandler, which closes the
    ''' parent dialog. Editing, deleting and adding rows are disabled, while filtering, group-by and
    ''' single-column header sorting stay available.
    ''' </summary>
    Private Sub vwSiteUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridvwSite.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwSite.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If
        userControlDataGridvwSite.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridvwSite.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridvwSite.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        userControlDataGridvwSite.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        userControlDataGridvwSite.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        userControlDataGridvwSite.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        LoadDefault()

        ' Data loads automatically only when FillByRow supplied a non-null strSiteName. Otherwise
        ' the grid stays empty until a Refresh or FillAll command.
        If parameterSeted Then
            userControlDataGridvwSite.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub
    ''' <summary>
    ''' Clears the filter box, then takes strSiteName from FillByRow only if that column exists and
    ''' is not DBNull. The input and label are hidden so the fixed filter cannot be edited.
    ''' </summary>
    Private Sub LoadDefault()
        textstrSiteName.Text = ""
        If (Not m_FillByRow Is Nothing) Then
            Dim _filterText As String
            _filterText = ""

            If m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso Not CBool(m_FillByRow("strSiteName") Is System.DBNull.Value) Then

                FormHelperClass.SetValue(textstrSiteName, m_FillByRow("strSiteName").ToString(), m_FillByRow.Table.Columns("strSiteName").DataType)
                parameterSeted = True
                textstrSiteName.Visible = False
                label1strSiteName.Visible = False
                ' Each value is prefixed with a comma. For "North", _filterText becomes ",North "
                ' and the Substring(1) calls below drop the leading comma, giving "North ".
                _filterText &= "," & m_FillByRow.Item("strSiteName").ToString() & " "
            End If
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Resources.Select & "vwSite " & Resources.For & " " & _filterText.Substring(1)
                Else
                    Me.Text = Resources.Workwith & "vwSite " & Resources.For & " " & _filterText.Substring(1)
                End If
            End If
        End If
    End Sub
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MyClass.SelectHandler(sender, e)
    End Sub
    ''' <summary>
    ''' The text box value, which is empty when no filter was set, is always the grid parameter.
    ''' Only Deklarit.Exception is caught and shown; other exceptions propagate to the caller.
    ''' </summary>
    Public Overridable Sub FillData()

        Try
            userControlDataGridvwSite.ParameterstrSiteName = textstrSiteName.Text

            userControlDataGridvwSite.Fill()

            ' The work item must be an eaSiteSelectionListWorkItem in Select mode and a
            ' vwSiteWorkWithWorkItem otherwise, or DirectCast throws InvalidCastException.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                DirectCast(m_Controller.WorkItem, eaSiteSelectionListWorkItem).DataSet = userControlDataGridvwSite.DataView.Table.DataSet
            Else
                DirectCast(m_Controller.WorkItem, vwSiteWorkWithWorkItem).DataSet = userControlDataGridvwSite.DataView.Table.DataSet
            End If

        Catch fe As Deklarit.Exception
            ShowMessage(fe.Message)
        End Try

    End Sub
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Selects the editor's whole content when it gains focus, so typing replaces the old number.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ed As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ed = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ed.SelectAll()
    End Sub
    ''' <summary>
    ''' Builds a row that matches GetParameterDataTable's schema, holding the current filter text.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim oRow As DataRow
        Dim oTable As DataTable
        oTable = GetParameterDataTable()
        oRow = oTable.NewRow
        oRow.Item("strSiteName") = textstrSiteName.Text
        Return oRow
    End Function
    ''' <summary>
    ''' Shared, so callers can get the parameter schema without an instance: a table named
    ''' "Parameters" with one string column, strSiteName.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim dataCol As DataColumn
        Dim dataTable As New DataTable("Parameters")

        dataCol = New DataColumn("strSiteName", GetType(System.String))
        dataTable.Columns.Add(dataCol)
        Return dataTable
    End Function
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub
    Private Sub DefaultAction()

    End Sub
    ''' <summary>
    ''' Activates the first row only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwSite.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwSite.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwSite.DataGrid.Rows(0).Activate()
        End If
    End Sub

    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub
    ''' <summary>
    ''' The double negative is equivalent to Status = Active. FillByPage is switched off so every
    ''' row loads, and the Finally block restores the previous setting even when FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim fillByPage = userControlDataGridvwSite.DataGrid.FillByPage
            userControlDataGridvwSite.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwSite.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub
    <LocalCommandHandler("Refresh")> _
   Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reloads only while the work item is active.
        If Not m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub
    ''' <summary>
    ''' Writes the grid to the .xls file the user chooses. The exporter is disposed before
    ''' Process.Start opens the file with its associated application.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using sv As New SaveFileDialog
            sv.DefaultExt = "xls"
            sv.Filter = "Excel file (*.xls)|*.xls"
            If sv.ShowDialog() = DialogResult.OK Then
                Using x As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                x.Export(userControlDataGridvwSite.DataGrid, sv.FileName)
                End Using
                Process.Start(sv.FileName)
            End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' The preview dialog is bound to the grid print document the first time this runs, whatever
    ''' the work item status is. The preview is shown only when the work item is active.
    ''' </summary>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If
        If Not m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' Stores the current row, then sets the parent form's DialogResult to OK, which closes it when
    ''' it is shown modally. Nothing happens when the work item is inactive or no row is current.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then
        End If
    End Sub
    ''' <summary>
    ''' True only when the work item is active and a current row exists.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not (CurrentDataRow Is Nothing))
    End Function
    ''' <summary>
    ''' A CurrentRowIndex of -1 means no row is current. Any other value is used as a position in
    ''' the DataView, so index 2 returns the Row behind the view's third entry.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGridvwSite.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return userControlDataGridvwSite.DataView(userControlDataGridvwSite.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

    Private smartPartInfo1 As SmartPartInfo

    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Set by SelectHandler and exposed through SelectedRow.
    ''' </summary>
    Private m_RowSelected As System.Data.DataRow
    Private m_FillByMethod As String = ""
    Private m_FillByRow As System.Data.DataRow

    Private infoProvider As SmartPartInfoProvider

    Private m_Controller As eaSiteController

    ''' <summary>
    ''' Set by LoadDefault when FillByRow supplies a filter value. It controls both the title change
    ''' and the automatic fill on load.
    ''' </summary>
    Private parameterSeted As Boolean
End Class
End Namespace
