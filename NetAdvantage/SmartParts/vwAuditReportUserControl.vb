' Shows vwAuditReport rows in a read-only, paged grid as a composite UI smart part, either for
' browsing or for picking one row inside a modal parent form. The object builder injects the
' controller, and once built up the control registers a selected-rows provider service on the
' controller's work item. The filtered-view setters store the mode and retitle the shared
' smartPartInfo1. On Load the grid is locked against edits, double-click is wired according to the
' mode, and FillData fills the grid and hands its DataSet to the work item. The FillAll, Refresh,
' ExportExcel and Select commands, and Print's dialog, run only while the work item is Active.
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.Services

Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI

Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports ZenlaRix

Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class vwAuditReportUserControl
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
    Implements IFilteredView

#Region "Private members"
    ''' <summary>
    ''' Set through WorkWithMode. Select makes Load wire a grid DoubleClick to Select_Click and
    ''' makes the title start with the Select resource; any other mode uses Workwith.
    ''' </summary>
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Filled by SelectHandler just before the parent form's DialogResult is set, and read back
    ''' through SelectedRow; it stays Nothing until a selection succeeds.
    ''' </summary>
    Private m_RowSelected As System.Data.DataRow
    Private m_FillByMethod As String = ""
    Private m_FillByRow As System.Data.DataRow
#End Region

    ''' <summary>
    ''' This one object is added to infoProvider, retitled by SetSmartPartInfoInformation and used
    ''' as the message-box caption in ShowMessage.
    ''' </summary>
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + StringResources.vwAuditReportDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwAuditReportDescription)
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' This subscription is made once, whatever the mode. The mode-dependent double-click
        ' handlers are wired later, in Load.
        AddHandler Me.userControlDataGridvwAuditReport.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate


        Localize()
    End Sub

    Private Sub Localize()
    End Sub
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' We need to reuse this info somewhere else in this module (when the FillByMethod changes)
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#Region "Controller injection"

    Private m_Controller As NetAdvantage.Controllers.vwAuditReportController
    ''' <summary>
    ''' The builder creates a new controller and assigns it here. Every command handler,
    ''' InValidState and FillData dereference m_Controller.WorkItem, so this injection must have
    ''' happened before any of them runs.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
     Public Property Controller() As NetAdvantage.Controllers.vwAuditReportController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As NetAdvantage.Controllers.vwAuditReportController)
            m_Controller = Value
        End Set
    End Property

#End Region

#Region "Service Creation and Injection"


    ''' <summary>
    ''' Runs after injection, so m_Controller is already set. Registers a provider over the inner
    ''' grid under the ISelectedRowsProviderService key, so other code in the work item can ask for
    ''' the selected rows.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim provider As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwAuditReportDataSet)(Me.userControlDataGridvwAuditReport.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), provider)
    End Sub

#End Region    'Service Creation and Injection'


#Region "IFilteredView Members"

    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property


    ''' <summary>
    ''' Only stored; nothing in this class reads it back or retitles because of it.
    ''' </summary>
    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property
    ''' <summary>
    ''' The title depends only on m_WorkWithMode. For example, Select mode gives the Select resource
    ''' text followed by " vwAuditReport " with its trailing space. Description is copied from
    ''' Title, so message-box captions match the title.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If (Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
            smartPartInfo1.Title = String.Format("{0} vwAuditReport ", Deklarit.Resources.Resources.Select)

        Else
            smartPartInfo1.Title = String.Format("{0} vwAuditReport ", Deklarit.Resources.Resources.Workwith)

        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

#End Region
    Private Sub vwAuditReportUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The mode is read once, when Load runs. A WorkWithMode set after Load changes only the
        ' title, not the double-click wiring.
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            ' The cast to Control hooks the plain DoubleClick event, which fires anywhere on the
            ' grid and not only on a row, and routes it into the same path as the Select command.
            AddHandler CType(Me.userControlDataGridvwAuditReport.DataGrid, System.Windows.Forms.Control).DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler Me.userControlDataGridvwAuditReport.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If
        'No edits allowed in this window.

        Me.userControlDataGridvwAuditReport.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwAuditReport.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwAuditReport.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        ' Row filtering, Outlook-style group-by and single-column sort on a header click stay
        ' available even though editing is off.
        Me.userControlDataGridvwAuditReport.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwAuditReport.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwAuditReport.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        LoadDefault()
        ' Paging is turned on before the first FillData, so the initial load is paged; FillAll
        ' turns it off only for the duration of its own fill.
        Me.userControlDataGridvwAuditReport.DataGrid.FillByPage = True
        FillData()
    End Sub

    Private Sub LoadDefault()

    End Sub


    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Fills through the user grid, which first runs its combo-column setup. It then publishes the
    ''' DataSet behind the grid's DataView to the work item, cast to vwAuditReportWorkWithWorkItem.
    ''' Only Deklarit.Exception is caught and shown; any other exception, including a failed cast,
    ''' propagates to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try

            Me.userControlDataGridvwAuditReport.Fill()

            CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.vwAuditReportWorkWithWorkItem).DataSet = Me.userControlDataGridvwAuditReport.DataView.Table.DataSet

        Catch ex As Deklarit.Exception
            ' an error ocurred during the fill. So, show the error message.' 
            ShowMessage(ex.Message)

        End Try
    End Sub

#Region "FillData"
    ''' <summary>
    ''' Captions the box with smartPartInfo1.Description, so the caption follows the latest mode
    ''' title.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        System.Windows.Forms.MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Enters in NumericEditor selects all"
    ''' <summary>
    ''' Selects the whole number when the editor is entered, so typing replaces the value instead of
    ''' inserting into it.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ne As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ne = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ne.SelectAll()
    End Sub
#End Region

#Region "ISupportFilter Members"

    ''' <summary>
    ''' Both members return Nothing, so a caller gets no parameter row and no parameter table.
    ''' </summary>
    Private Function GetParameterRow() As System.Data.DataRow

        Return Nothing
    End Function

    Public Shared Function GetParameterDataTable() As System.Data.DataTable

        Return Nothing
    End Function

#End Region


#Region "Grid DoubleClickRow action "


    Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)


    End Sub


    Private Sub DefaultAction()


    End Sub


#End Region


#Region "Grid data management"

#Region "SetFocus"
    ''' <summary>
    ''' Activates the first row only when the grid has at least one row; the extra Nothing check
    ''' guards the access to Rows(0).
    ''' </summary>
    Private Sub DataGrid_SetFocus()

        If Me.userControlDataGridvwAuditReport.DataGrid.Rows.Count > 0 AndAlso Me.userControlDataGridvwAuditReport.DataGrid.Rows(0) IsNot Nothing Then
            Me.userControlDataGridvwAuditReport.DataGrid.Rows(0).Activate()
        End If
    End Sub


    ''' <summary>
    ''' Has the signature of a component event handler so it can be subscribed to such events; it
    ''' simply refills the grid.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)

        FillData()

    End Sub


#End Region

#Region "Fill All Handling"
    ''' <summary>
    ''' Saves the current paging flag, turns paging off so that the whole result loads, and restores
    ''' the flag in Finally. For example, with paging True the fill runs with False and the flag
    ''' goes back to True, even if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim fillByPage As Boolean = Me.userControlDataGridvwAuditReport.DataGrid.FillByPage
            Me.userControlDataGridvwAuditReport.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwAuditReport.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub
#End Region

#Region "Refresh Handling"


    ''' <summary>
    ''' Unlike FillAll, this keeps the current FillByPage setting, so a paged grid refills paged.
    ''' </summary>
    <LocalCommandHandler("Refresh")> _
       Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then

            FillData()
        End If
    End Sub


#End Region

#Region "Excel Export Handling"
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Using disposes the dialog on every path, including a cancelled save.
            Using SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
            SaveFileDialog1.DefaultExt = "xls"
            SaveFileDialog1.Filter = "Excel file (*.xls)|*.xls"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Using ExcelExport As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                ExcelExport.Export(Me.userControlDataGridvwAuditReport.DataGrid, SaveFileDialog1.FileName)
                End Using
                ' Opens the saved file with the shell's file association, after the exporter's
                ' Using block has ended.
                System.Diagnostics.Process.Start(SaveFileDialog1.FileName)
            End If
            End Using
        End If
    End Sub


#End Region

#Region "Print Handling"


    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
     Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        ' On the first Print the preview dialog is bound to the grid print document. Later calls
        ' skip this because Document is no longer Nothing. This setup runs even when the work item
        ' is not Active.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then

            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

#End Region

#Region "Select Handling"

    ''' <summary>
    ''' Reached both from the Select command and from a grid double-click in Select mode through
    ''' Select_Click.
    ''' </summary>
    <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)

        If InValidState() Then

            ' The row is stored before DialogResult is set, because setting it closes a modal
            ' parent form. ParentForm must not be Nothing.
            Me.m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

#End Region

#Region "Grid Current Row Handling"

#Region "Row Handling Events"

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.CurrentDataRow Is Nothing Then

        End If
    End Sub


#End Region

#End Region

#Region "Current Grid Record Validation"
#Region "InValidState"
    ''' <summary>
    ''' True only when the work item is Active and the grid has a current row; SelectHandler relies
    ''' on both conditions before it closes the parent form.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Me.CurrentDataRow IsNot Nothing)
    End Function
#End Region

#End Region

#Region "Current Grid Record"
#Region "CurrentDataRow"
    ''' <summary>
    ''' CurrentRowIndex -1 means there is no current row. Any other index is used as a position in
    ''' the user grid's DataView, so it must match that view's row order.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.userControlDataGridvwAuditReport.DataGrid.CurrentRowIndex = -1 Then Return Nothing
            Return Me.userControlDataGridvwAuditReport.DataView(Me.userControlDataGridvwAuditReport.DataGrid.CurrentRowIndex).Row
        End Get
    End Property


#End Region
#End Region
End Class
End Namespace
