' Shows a read-only grid of audit report rows filtered by a location name and a site name, hosted
' as a composite UI smart part with a "select" or "work with" mode. A caller sets WorkWithMode,
' FillMethod and FillByRow; on load, LoadDefault copies any non-null parameter values from
' FillByRow into the hidden filter inputs, and FillData then passes the text box values to the
' grid, fills it and stores the resulting data set on the work item. Local command handlers
' refill, export, print or select, and most act only while the controller's work item is active.
' In select mode, choosing a row stores it in SelectedRow and closes the parent form with OK.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports System.ComponentModel.Design
Imports Infragistics.Win.UltraWinGrid
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.WinForms.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports ZenlaRix
Imports NetAdvantage.Services
Imports NetAdvantage.Services.Pagination
Imports NetAdvantage.Controllers
Imports NetAdvantage.Interfaces
Imports System.IO
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Namespace SmartParts
    <SmartPart()> Public Class vwReportAuditBySiteAndLocationUserControl
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfoProvider, IFilteredView

#Region "Methods"
        ''' <summary>
        ''' Initialize the UserControl Fields
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
            ' The initial title and description are built from resource strings; later calls to
            ' SetSmartPartInfoInformation replace them with mode-specific text.
            smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + StringResources.vwReportAuditBySiteAndLocationDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwReportAuditBySiteAndLocationDescription)
            infoProvider = New SmartPartInfoProvider()
            infoProvider.Items.Add(smartPartInfo1)
            ' The handler is attached once per instance, so the grid reports every row activation
            ' for the life of the control.
            AddHandler userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Localize()
        End Sub

        ''' <summary>
        ''' Puts localized parameter captions on the two filter labels; LoadDefault may later hide
        ''' them.
        ''' </summary>
        Private Sub Localize()
            Me.label1strLocationName.Text = StringResources.vwReportAuditBySiteAndLocationstrLocationNameParameter
            Me.label1strSiteName.Text = StringResources.vwReportAuditBySiteAndLocationstrSiteNameParameter
        End Sub

        ''' <summary>
        ''' Delegates to the provider built in the constructor, which holds smartPartInfo1 as its
        ''' only item.
        ''' </summary>
        Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function
#End Region

#Region "Properties"
#Region "Controller"
        Private m_Controller As vwReportAuditBySiteAndLocationController
        ''' <summary>
        ''' The CreateNew attribute asks the object builder to create and inject a fresh controller
        ''' when this control is built.
        ''' </summary>
        <CreateNew()> _
        Public Property Controller() As vwReportAuditBySiteAndLocationController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As vwReportAuditBySiteAndLocationController)
                m_Controller = Value
            End Set
        End Property

        ''' <summary>
        ''' Runs after the builder has injected Controller, so Controller.WorkItem is available
        ''' here. It registers a provider over the grid's selected rows as a work item service, so
        ''' other components in the same work item can read the grid's selection.
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
            Dim provider As New UltraGridSelectedRowsProviderService(Of vwReportAuditBySiteAndLocationDataSet)(userControlDataGridvwReportAuditBySiteAndLocation.DataGrid)

            Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), provider)

        End Sub
#End Region

#Region "WorkWithMode"
        Private m_WorkWithMode As WorkWithMode
        ''' <summary>
        ''' Setting the mode rebuilds the title at once, so the title matches the mode even before
        ''' the control loads.
        ''' </summary>
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                SetSmartPartInfoInformation()
            End Set
        End Property
#End Region

#Region "FillMethod"
        Private m_FillByMethod As String = ""
        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)

                m_FillByMethod = Value

            End Set
        End Property

        Private m_FillByRow As DataRow
        Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As DataRow)
                m_FillByRow = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        ''' <summary>
        ''' Filled only by SelectHandler, so it stays Nothing until a row is selected in select
        ''' mode.
        ''' </summary>
        Private m_RowSelected As DataRow
        Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
            Get

                Return m_RowSelected
            End Get
        End Property
#End Region
#End Region

#Region "Handlers"

        ''' <summary>
        ''' Description is set to a copy of Title, and ShowMessage uses it as the message box
        ''' caption, so error dialogs carry the same mode-specific text.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                smartPartInfo1.Title = String.Format("{0} vwReportAuditBySiteAndLocation ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} vwReportAuditBySiteAndLocation ", Deklarit.Resources.Resources.Workwith)

            End If
            smartPartInfo1.Description = smartPartInfo1.Title

        End Sub

        ''' <summary>
        ''' The mode must be set before load, because it decides which double-click handler is
        ''' attached. In select mode, double-clicking anywhere on the grid runs SelectHandler.
        ''' </summary>
        Private Sub vwReportAuditBySiteAndLocationUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
                AddHandler Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If
            ' These settings make the grid read-only for the user (no delete, edit or add) while
            ' still allowing row filtering, group-by and single-column sort from header clicks.
            userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            LoadDefault()
            ' The grid is filled on load only when FillByRow supplied at least one parameter;
            ' otherwise it stays empty until a Refresh or FillAll command runs.
            If parameterSeted Then
                userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.FillByPage = True
                FillData()
            End If
        End Sub

        ''' <summary>
        ''' Set by LoadDefault when FillByRow supplies a parameter value; nothing in this class sets
        ''' it back to False.
        ''' </summary>
        Private parameterSeted As Boolean
        ''' <summary>
        ''' Clears both filters and then, for each parameter column that FillByRow has with a
        ''' non-null value, copies the value into its text box using the column's data type. It then
        ''' hides that input and its label so the filter can't be changed. If any parameter was set,
        ''' it also adds the values to the control's text.
        ''' </summary>
        Private Sub LoadDefault()
            Me.textstrLocationName.Text = ""
            Me.textstrSiteName.Text = ""
            If Not (m_FillByRow Is Nothing) Then
                Dim paramsString As String = ""
                If m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso Not m_FillByRow("strLocationName") Is DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrLocationName, m_FillByRow("strLocationName").ToString(), m_FillByRow.Table.Columns("strLocationName").DataType)
                    parameterSeted = True
                    Me.textstrLocationName.Visible = False
                    Me.label1strLocationName.Visible = False
                    ' Each value is prefixed with a comma and followed by a space, and
                    ' Substring(1) later drops the leading comma. Example: location "North" and
                    ' site "Main" give ",North ,Main ", which becomes "North ,Main ".
                    paramsString = paramsString & "," & m_FillByRow("strLocationName").ToString() & " "

                End If
                If m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso Not m_FillByRow("strSiteName") Is DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrSiteName, m_FillByRow("strSiteName").ToString(), m_FillByRow.Table.Columns("strSiteName").DataType)
                    parameterSeted = True
                    Me.textstrSiteName.Visible = False
                    Me.label1strSiteName.Visible = False
                    paramsString = paramsString & "," & m_FillByRow("strSiteName").ToString() & " "

                End If
                If parameterSeted Then
                    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                        Me.Text = Deklarit.Resources.Resources.Select + "vwReportAuditBySiteAndLocation " + Deklarit.Resources.Resources.For + " " + paramsString.Substring(1)
                    Else
                        Me.Text = Deklarit.Resources.Resources.Workwith + "vwReportAuditBySiteAndLocation " + Deklarit.Resources.Resources.For + " " + paramsString.Substring(1)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Adapts the grid's DoubleClick event to the Select command handler.
        ''' </summary>
        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub

        ''' <summary>
        ''' Reads the current filter text boxes on every call, so a refill always uses whatever the
        ''' inputs hold at that moment. Only Deklarit.Exception is caught and shown to the user; any
        ''' other exception reaches the caller.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                Me.userControlDataGridvwReportAuditBySiteAndLocation.ParameterstrLocationName = Me.textstrLocationName.Text
                Me.userControlDataGridvwReportAuditBySiteAndLocation.ParameterstrSiteName = Me.textstrSiteName.Text
                Me.userControlDataGridvwReportAuditBySiteAndLocation.Fill()
                ' The work item must be of this specific work-item type for the cast to succeed.
                ' Storing the filled data set there lets other parts of the work item reach the
                ' rows now shown.
                CType(Controller.WorkItem, NetAdvantage.WorkItems.vwReportAuditBySiteAndLocationWorkWithWorkItem).DataSet = userControlDataGridvwReportAuditBySiteAndLocation.DataView.Table.DataSet
            Catch ex As Deklarit.Exception
                Dim msg As String = ex.Message
                ShowMessage(msg)
            End Try

        End Sub
        Private Sub ShowMessage(ByVal msg As String)
            Dim mbButtons As MessageBoxButtons = MessageBoxButtons.OK
            Dim mbIcons As MessageBoxIcon = MessageBoxIcon.Information
            MessageBox.Show(msg, Me.smartPartInfo1.Description, mbButtons, mbIcons)
        End Sub
        ''' <summary>
        ''' Selects the editor's whole content when it gains focus, so typing replaces the value.
        ''' The sender must be an UltraNumericEditor or the cast throws.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Control As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
            Control.SelectAll()
        End Sub

        ''' <summary>
        ''' Builds a detached row in a new parameter table, holding the current text of both filters
        ''' under the same column names that LoadDefault reads from FillByRow.
        ''' </summary>
        Private Function GetParameterRow() As DataRow
            Dim param As DataTable = Nothing
            param = GetParameterDataTable()
            Dim dr As DataRow
            dr = param.NewRow()
            dr("strLocationName") = textstrLocationName.Text
            dr("strSiteName") = textstrSiteName.Text
            Return dr
        End Function

        ''' <summary>
        ''' Shared, so callers can get the parameter schema without an instance: two string columns
        ''' whose names must match those used in LoadDefault and GetParameterRow.
        ''' </summary>
        Public Shared Function GetParameterDataTable() As DataTable
            Dim dt As DataTable
            Dim col As DataColumn
            dt = New DataTable("Parameters")
            col = New DataColumn("strLocationName", GetType(System.String))
            dt.Columns.Add(col)
            col = New DataColumn("strSiteName", GetType(System.String))
            dt.Columns.Add(col)
            Return dt
        End Function
#End Region

        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        End Sub
        Private Sub DefaultAction()

        End Sub


#Region "Event Handlers"
#Region "Command Handlers"
        ''' <summary>
        ''' Activates the first grid row, but only when the grid has rows and the first one is not
        ''' Nothing.
        ''' </summary>
        Private Sub DataGrid_SetFocus()
            If Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.Rows(0) Is Nothing Then
                Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.Rows(0).Activate()
            End If
        End Sub
        ''' <summary>
        ''' Matches a component event signature, so a refill can be triggered from an event
        ''' subscription.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
            FillData()
        End Sub
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Dim oldFillByPage As Boolean = Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.FillByPage
                Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.FillByPage = oldFillByPage
                End Try
            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Using saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
                saveFileDialog1.DefaultExt = "xls"
                saveFileDialog1.Filter = "Excel file (*.xls)|*.xls"
                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    Using exporter As New UltraGridExcelExporter()
                    exporter.Export(userControlDataGridvwReportAuditBySiteAndLocation.DataGrid, saveFileDialog1.FileName)
                    End Using
                    System.Diagnostics.Process.Start(saveFileDialog1.FileName)
                End If
                End Using
            End If
        End Sub

        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
            If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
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
            If InValidState() Then
                ' The row must be stored before DialogResult is set, because setting DialogResult
                ' closes the modal parent form and the caller then reads SelectedRow.
                m_RowSelected = CurrentDataRow
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

#End Region
        ''' <summary>
        ''' Returns early when the grid has no current row.
        ''' </summary>
        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)

            If CurrentDataRow Is Nothing Then
                Exit Sub
            End If
        End Sub

#End Region

#Region "Helpers"
        ''' <summary>
        ''' True only when the work item is active and the grid has a current row; SelectHandler
        ''' uses it to check the state before it records a selection.
        ''' </summary>
        Private Function InValidState() As Boolean
            Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
        End Function

        ''' <summary>
        ''' A grid index of -1 means no row is current. Any other index is looked up in the grid's
        ''' DataView, so it refers to the view's order rather than to the underlying table's order.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.CurrentRowIndex = -1 Then _
            Return Nothing
                Return Me.userControlDataGridvwReportAuditBySiteAndLocation.DataView(Me.userControlDataGridvwReportAuditBySiteAndLocation.DataGrid.CurrentRowIndex).Row

            End Get
        End Property

#End Region
#Region "Members"
        ''' <summary>
        ''' Holds the title and description; infoProvider owns it as its only item and returns it
        ''' from GetSmartPartInfo.
        ''' </summary>
        Private smartPartInfo1 As SmartPartInfo
        Private infoProvider As SmartPartInfoProvider
#End Region
    End Class
End Namespace
