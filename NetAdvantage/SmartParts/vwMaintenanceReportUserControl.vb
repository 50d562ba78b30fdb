' Presents vwMaintenanceReport rows in a read-only Infragistics grid inside a Composite UI
' workspace, either for browsing or for picking one row in select mode. The constructor builds the
' caption info and hooks row activation. After build-up, the injected controller's WorkItem
' receives a grid-backed selected-rows service, the filled DataSet and status checks. The Load
' handler reads the work-with mode to choose what a double click does, locks editing and fills the
' grid page by page. The FillAll, Refresh, ExportExcel, Print and Select command handlers act only
' while the WorkItem is Active, and Select stores the current row before closing the parent form
' with OK.
Option Strict On
Option Explicit On

#Region " Imports "

Imports sr = NetAdvantage.StringResources
Imports System.Windows.Forms

Imports ZenlaRix
Imports ZenlaRixBusinessFramework
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems


Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts


Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.EventBroker
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Deklarit.Win.Helper

Imports System.ComponentModel
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.SmartParts
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Infragistics.Win.Printing

#End Region

Namespace SmartParts


<SmartPart()> _
Partial Public Class vwMaintenanceReportUserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

#Region " Constructors "

    ''' <summary>
    ''' Builds the initial caption from the provider and work-with resource strings, registers it
    ''' for GetSmartPartInfo and subscribes to row activation. InitializeComponent has to run first
    ''' because the next lines use the grid control it creates.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        InitializeComponent()

        ' This caption holds only until WorkWithMode or FillByRow is set, because both call
        ' SetSmartPartInfoInformation, which replaces the title and description.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & sr.vwMaintenanceReportDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & sr.vwMaintenanceReportDescription)
        infoProvider = New SmartPartInfoProvider()
        ' GetSmartPartInfo answers from infoProvider, so this registration is what lets a
        ' workspace find the caption.
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler userControlDataGridvwMaintenanceReport.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate

        Localize()


    End Sub

    '
    ' Localize all user interface here
    '
    Private Sub Localize()
    End Sub

#End Region

#Region " ISmartPartInfoProvider methods "
    ''' <summary>
    ''' Delegates to infoProvider, whose only registered item is smartPartInfo1.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo

        Return infoProvider.GetSmartPartInfo(smartPartInfoType)

    End Function
#End Region

#Region " Controller Property "
    '
    ' Reference to the smartpart's controller
    '
    <CreateNew()> _
    Public Property Controller() As vwMaintenanceReportController
        Get
            ' The CreateNew attribute makes ObjectBuilder create and inject a new controller
            ' during build-up. Most members read m_Controller.WorkItem, so the control has to be
            ' built through a WorkItem before they run.
            Return m_Controller
        End Get
        Set(ByVal Value As vwMaintenanceReportController)
            m_Controller = Value
        End Set
    End Property

#End Region

#Region " Workmode, FindBy and ParentDataRow Properties "

    '
    ' Register the grid as the provider of the selected rows
    '
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        ' This runs as an OnBuiltUp method, so the injected controller is already set. Other parts
        ' of the WorkItem can then ask ISelectedRowsProviderService for the rows selected in this
        ' grid.
        Dim selectedRowProvider As New UltraGridSelectedRowsProviderService(Of vwMaintenanceReportDataSet)(userControlDataGridvwMaintenanceReport.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowProvider)
    End Sub


    '
    ' Reference to work with mode of the smartpart
    '
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            ' Setting the mode also re-titles the caption, so a select dialog shows the Select
            ' wording as soon as the mode is assigned.
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    '
    ' Fill by method
    '
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    '
    ' Fill by row
    '
    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            ' Only the mode affects the title, so this call just rebuilds the current caption.
            SetSmartPartInfoInformation()

        End Set
    End Property


    ''' <summary>
    ''' Holds the row stored by SelectHandler and stays Nothing until a selection succeeds.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    Private Sub SetSmartPartInfoInformation()
        ' In SelectMode the title becomes the Select resource text followed by "
        ' vwMaintenanceReport ", and in any other mode the Workwith text. The description copies
        ' the title so message boxes show the same caption.
        If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode) Then
            smartPartInfo1.Title = String.Format("{0} vwMaintenanceReport ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} vwMaintenanceReport ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub
#End Region

#Region " Grid Events "

    ''
    '' Double clicking a row on the grid fires the Select_Click
    '' event handler (same as clicking the Select button)
    ''
    Private Sub vwMaintenanceReportUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The mode is read when Load runs, so WorkWithMode must be assigned before then. In select
        ' mode any double click on the grid selects the current row. Otherwise only a double click
        ' on a row reaches DataGrid_DoubleClickRow.
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
            AddHandler Me.userControlDataGridvwMaintenanceReport.DataGrid.DoubleClick, AddressOf Select_Click ' Double click is select
        Else
            AddHandler Me.userControlDataGridvwMaintenanceReport.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If


        ' Set Datagrid's Behaviour permissions
        Me.userControlDataGridvwMaintenanceReport.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        ' With delete, update and add-new turned off the grid is view-only, while row filtering,
        ' Outlook-style group-by and header-click selection stay available.
        Me.userControlDataGridvwMaintenanceReport.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwMaintenanceReport.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGridvwMaintenanceReport.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwMaintenanceReport.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwMaintenanceReport.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select


        LoadDefault()

        ' Paged filling is on for the normal load. FillAll turns it off temporarily to load
        ' everything.
        Me.userControlDataGridvwMaintenanceReport.DataGrid.FillByPage = True
        Me.FillData()
    End Sub

    '
    ' Initialize controls which are not bound with the datasource
    '
    Private Sub LoadDefault()

    End Sub


#End Region

#Region " Buttons "
    '
    ' User clicks on the Select button
    '
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub


    Public Overridable Sub FillData()
        Try
            ' Fills the grid first and then publishes the resulting DataSet on the WorkItem. The
            ' cast requires the controller's WorkItem to be a vwMaintenanceReportWorkWithWorkItem.
            userControlDataGridvwMaintenanceReport.Fill()
            CType(m_Controller.WorkItem, vwMaintenanceReportWorkWithWorkItem).DataSet = userControlDataGridvwMaintenanceReport.DataView.Table.DataSet
        Catch vex As Deklarit.Exception
            ' Only Deklarit exceptions are turned into an information box. Other exceptions
            ' propagate to the caller.
            ShowMessage(vex.Message)
        End Try
    End Sub

    '
    ' Show message box
    '
    Private Sub ShowMessage(ByVal msg As String)
        ' The caption comes from Description, so it matches the current select or work-with title.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region " Control Events "
    '
    ' On Enter handler. Select all text in the text box when the focus comes to it
    '
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender must be an UltraNumericEditor, otherwise CType throws InvalidCastException.
        Dim edit As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        edit.SelectAll()
    End Sub
#End Region

#Region " Final User Defined Property "
    Private Function GetParameterRow() As DataRow
        Return Nothing

    End Function

    Public Shared Function GetParameterDataTable() As DataTable
        Return Nothing

    End Function
#End Region

#Region " Grid Event Handlers "


#Region " Double click on row, there are the following cases: edit- delete- nochange"
    '
    ' The user DOUBLE CLICKS on a certain row of the mainGrid.
    '
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    End Sub

    Private Sub DefaultAction()

    End Sub

#End Region
#Region " Welcome "

    '
    ' If there are rows in the grid then activate the first row
    '
    Private Sub DataGrid_SetFocus()

        ' Checking Count first keeps Rows(0) from being read on an empty grid.
        If Me.userControlDataGridvwMaintenanceReport.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwMaintenanceReport.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwMaintenanceReport.DataGrid.Rows(0).Activate()
        End If

    End Sub
#End Region

#End Region

#Region " Methods called by Controller "

    ''' <summary>
    ''' The signature fits a ComponentEventArgs event. Unlike the command handlers, it refills
    ''' without checking the WorkItem status.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)

        Me.FillData()

    End Sub

    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Commands are ignored unless the WorkItem is Active.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The current paging flag is saved so that a full load can be done once without
            ' changing the grid's normal paging.
            Dim oldFillByPage As Boolean = Me.userControlDataGridvwMaintenanceReport.DataGrid.FillByPage
            Me.userControlDataGridvwMaintenanceReport.DataGrid.FillByPage = False
            Try
                Me.FillData()
            Finally
                ' Restored in Finally so paging comes back even if FillData throws an exception
                ' that it does not catch.
                Me.userControlDataGridvwMaintenanceReport.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Refills with the current paging setting, and only while the WorkItem is Active.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Using disposes the dialog, and the exporter below, even if export throws.
            Using sfd As New SaveFileDialog
            sfd.DefaultExt = "xls"
            sfd.Filter = "Excel file (*.xls)|*.xls"
            If sfd.ShowDialog() = DialogResult.OK Then
                Using excelExporter As New UltraGridExcelExporter()
                ' Writes the grid as laid out, including filters and grouping, to the chosen path.
                excelExporter.Export(Me.userControlDataGridvwMaintenanceReport.DataGrid, sfd.FileName)
                End Using
                ' Opens the exported file with the program associated with its extension through
                ' the shell.
                System.Diagnostics.Process.Start(sfd.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' On the first call the grid print document is attached to the preview dialog, and later
        ' calls reuse it. This setup runs even when the WorkItem is not Active, but the preview is
        ' shown only while it is.
        If (IsNothing(Me.ultraPrintPreviewDialog1.Document)) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' When the WorkItem is inactive or no row is current, nothing happens and the form stays
        ' open.
        If InValidState() Then
            ' This is the row that SelectedRow returns to the owner.
            m_RowSelected = Me.CurrentDataRow
            ' The row is stored before DialogResult is set, so the caller can read SelectedRow
            ' once the modal form closes.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub


#End Region

#Region " Grid Events "

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.CurrentDataRow Is Nothing Then
        End If
    End Sub

#End Region

    Private Function InValidState() As Boolean
        ' True only when the WorkItem is Active and the grid has a current row, so the caller can
        ' use CurrentDataRow without a null check.
        Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function

#Region " Part of the user control defined properties "
    '
    ' Current DataRow on the data grid
    '
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is current, and Nothing is returned.
            If Me.userControlDataGridvwMaintenanceReport.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            ' The index is applied to the DataView, not the table, so it follows the view's sort
            ' and filter. For example, index 2 gives the row behind the view's third item.
            Return Me.userControlDataGridvwMaintenanceReport.DataView.Item(Me.userControlDataGridvwMaintenanceReport.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

#End Region


#Region " Variables Declaration "

    ''' <summary>
    ''' Shared by the workspace caption and the message box caption.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo

    '
    ' Work with mode of the smartpart
    '
    Private m_WorkWithMode As WorkWithMode

    '
    ' The selected row which should be populated when we return to the owner.
    '
    Private m_RowSelected As DataRow

    '
    '   Fill by method
    '
    Private m_FillByMethod As String = ""

    '
    '   Fill by row. This DataRow might have the value by which the main DataSource
    '   should be loaded
    '
    Private m_FillByRow As DataRow

    ''' <summary>
    ''' Holds smartPartInfo1 and answers GetSmartPartInfo requests.
    ''' </summary>
    Private infoProvider As SmartPartInfoProvider

    '
    ' Reference to the smartpart's controller
    '
    Private m_Controller As vwMaintenanceReportController

#End Region

End Class
End Namespace
