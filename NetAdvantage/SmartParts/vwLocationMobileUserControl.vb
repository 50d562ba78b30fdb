' Shows vwLocationMobile rows in a read-only Infragistics grid, either as a browse list or as a
' selection list, and shares the filled DataSet with its controller's work item. The constructor
' builds the smart-part info that hosts read through GetSmartPartInfo. Setting WorkWithMode or
' FillByRow rewrites the title to match the mode. On Load the mode picks the double-click action,
' the grid is locked against edits, and data is filled page by page. The toolbar command handlers
' (fill all, refresh, export, print, select) act only while the controller's work item is active,
' and Select hands the current row back through SelectedRow and closes the parent dialog.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI

Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class vwLocationMobileUserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    ''' <summary>
    ''' Set once in the constructor and registered with infoProvider, so later title changes in
    ''' SetSmartPartInfoInformation reach the host through the same object.
    ''' </summary>
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

#Region "Constructors"

    Public Sub New()
        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwLocationMobileDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwLocationMobileDescription)

        Me.infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        Me.infoProvider.Items().Add(smartPartInfo1)
        ' AfterRowActivate is hooked here, but the double-click handlers are hooked in Load
        ' because they depend on WorkWithMode.
        AddHandler Me.userControlDataGridvwLocationMobile.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Localize()
    End Sub

#End Region

    Private Sub Localize()

    End Sub


    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Hands the lookup to the provider that holds smartPartInfo1, which was filled in the
        ' constructor.
        Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function


    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider



    ''' <summary>
    ''' Most command handlers, FillData and AddSelectedRowProviderService read
    ''' m_Controller.WorkItem, so a controller must be assigned before any of them runs.
    ''' </summary>
    Private m_Controller As NetAdvantage.Controllers.eaMobileNewLocationsController

    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.eaMobileNewLocationsController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As NetAdvantage.Controllers.eaMobileNewLocationsController)
            Me.m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Registers the grid as the work item's ISelectedRowsProviderService, so other commands in the
    ''' same work item can read the selected grid rows. It needs Controller to be set first.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        'The UltraGridSelectedRowsProviderService provides Selected Row Provider To IfRowChangedHandlerCommand and AcceptCancelCommand
        Dim service As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwLocationMobileDataSet)(userControlDataGridvwLocationMobile.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), service)
    End Sub


    ''' <summary>
    ''' Read in Load and in FillData, so it must be set before the control loads. The default is
    ''' whatever value the enum takes for zero, which is treated as the non-Select case.
    ''' </summary>
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            Me.m_WorkWithMode = Value
            ' Updates the title right away, so a mode change after construction still shows
            ' "Select" or "Work with" text.
            SetSmartPartInfoInformation()
        End Set
    End Property

    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Stored only. Nothing in this class reads m_FillByMethod.
    ''' </summary>
    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            Me.m_FillByMethod = Value
        End Set
    End Property

    Private m_FillByRow As DataRow
    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            ' Stored, and the title is refreshed. The row is not used to filter the fill in this
            ' class.
            Me.m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Filled only by SelectHandler, so it stays Nothing until the user confirms a row.
    ''' </summary>
    Private m_RowSelected As DataRow
    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return Me.m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' The title depends only on WorkWithMode. The description is set to the same text, so
    ''' ShowMessage captions match the title.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileNewLocations ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileNewLocations ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' In Select mode any double-click on the grid confirms the current row. Otherwise
    ''' DoubleClickRow is hooked, and its handler is empty.
    ''' </summary>
    Private Sub vwLocationMobileUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler Me.userControlDataGridvwLocationMobile.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            'Add Handler for DoubleClickRow
            AddHandler Me.userControlDataGridvwLocationMobile.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' Together these lines make the grid read-only for deletes, edits and new rows, while
        ' allowing row filtering, Outlook-style grouping and multi-column header sorting.
        Me.userControlDataGridvwLocationMobile.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGridvwLocationMobile.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGridvwLocationMobile.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGridvwLocationMobile.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGridvwLocationMobile.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwLocationMobile.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti

        Me.LoadDefault()
        ' Paging is forced on at every load, whatever the inner control's FillByPage or PageSize
        ' were set to at design time.
        Me.userControlDataGridvwLocationMobile.DataGrid.FillByPage = True
        Me.FillData()

    End Sub

    Private Sub LoadDefault()

    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.SelectHandler(sender, e)

    End Sub

    Public Overridable Sub FillData()
        ' Only Deklarit.Exception is caught and shown. Any other exception, including an invalid
        ' cast below, reaches the caller.
        Try
            Me.userControlDataGridvwLocationMobile.Fill()

            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The work item must be of the type that matches the mode. CType throws
                ' InvalidCastException if, for example, Select mode runs under a
                ' vwLocationMobileWorkWithWorkItem.
                CType(Me.m_Controller.WorkItem, WorkItems.eaMobileNewLocationsSelectionListWorkItem).DataSet = Me.userControlDataGridvwLocationMobile.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, WorkItems.vwLocationMobileWorkWithWorkItem).DataSet = Me.userControlDataGridvwLocationMobile.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            Me.ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        ' Uses the current description as the caption, so it reads "Select…" or "Work with…"
        ' depending on the mode.
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Selects the editor's whole contents on entry so typing replaces the old value.
        numericEditor.SelectAll()
    End Sub

    Private Function GetParameterRow() As DataRow
        Return Nothing
    End Function

    Public Shared Function GetParameterDataTable() As DataTable
        Return Nothing

    End Function


#Region "UltraGrid Event Handlers"


    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub

    Private Sub DataGrid_SetFocus()
        ' Checks the count before touching Rows(0), so an empty grid is left without an active
        ' row.
        If Me.userControlDataGridvwLocationMobile.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwLocationMobile.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwLocationMobile.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Handlers for Toolbar Commands"


    ''' <summary>
    ''' Event-style entry point that refills without the active-work-item check the command handlers
    ''' make.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)


        Me.FillData()

    End Sub


    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)

        ' only if this is the active smart part right now
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then

            ' Paging is turned off for one fill so every row loads. The Finally block puts back
            ' the earlier setting even if FillData throws, so later refreshes page again.
            Dim oldFillByPage As Boolean = Me.userControlDataGridvwLocationMobile.DataGrid.FillByPage
            Me.userControlDataGridvwLocationMobile.DataGrid.FillByPage = False
            Try
                Me.FillData()
            Finally
                Me.userControlDataGridvwLocationMobile.DataGrid.FillByPage = oldFillByPage
            End Try

        End If

    End Sub


    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        ' only if this is the active smart part right now
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.FillData()
        End If

    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Both the dialog and the exporter are disposed by Using blocks, even if the export
            ' throws.
            Using saveFileDialog As New SaveFileDialog()
            saveFileDialog.DefaultExt = "xls"
            saveFileDialog.Filter = "Excel file (*.xls)|*.xls"

            If (saveFileDialog.ShowDialog() = DialogResult.OK) Then
                Using ultraGridExcelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                ultraGridExcelExporter.Export(Me.userControlDataGridvwLocationMobile.DataGrid, saveFileDialog.FileName)
                End Using
                ' Opens the saved file with the application the system associates with .xls.
                System.Diagnostics.Process.Start(saveFileDialog.FileName)
            End If
            End Using
        End If

    End Sub


    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The grid print document is attached on the first call only, and this happens even when
        ' the work item is not active.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        ' only if this is the active smart part right now
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If


    End Sub

    ''' <summary>
    ''' Also reached by grid double-click in Select mode. It does nothing unless the work item is
    ''' active and a row is current.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)


        ' only if this is the active smart part right now
        If InValidState() Then
            Me.m_RowSelected = Me.CurrentDataRow
            ' Setting DialogResult on a modal parent form closes it, and the caller can then read
            ' SelectedRow.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)

        If Not Me.CurrentDataRow Is Nothing Then

        End If

    End Sub

#End Region

    Private Function InValidState() As Boolean
        ' Both conditions are needed: the command must come from the active work item, and a row
        ' must be current so that SelectedRow is not set to Nothing.
        Return Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' -1 means the grid has no current row, so Nothing is returned.
            If Me.userControlDataGridvwLocationMobile.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' Reads from the inner control's DataView at the grid's current index, so grid and
                ' view rows must be in the same order.
                Return Me.userControlDataGridvwLocationMobile.DataView(Me.userControlDataGridvwLocationMobile.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

End Class
End Namespace
