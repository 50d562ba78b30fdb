' Shows vwReason rows in a read-only grid that can be filtered by a reason-description parameter,
' as a smart part in a composite UI. The host sets WorkWithMode and FillByRow, and each setter
' refreshes the smart part title. When the load routine runs, LoadDefault copies the description
' from FillByRow into a hidden parameter box. If a value was found, FillData fills the grid page
' by page and hands the resulting DataSet to the controller's work item, whose type depends on the
' mode. The FillAll, Refresh, ExportExcel and Select commands act only while the work item is
' Active, and Print shows its preview only then; in Select mode, choosing a row stores it and
' closes the parent dialog with OK.
Imports DeKlarit.TypesTables

Imports System.Data.SqlClient

Imports System.IO
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Commands
Imports System.Windows.Forms
Imports Microsoft.Practices.ObjectBuilder

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.UI
Imports Deklarit.Practices.CompositeUI.Validation
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services

Imports Deklarit.Practices.CompositeUI.UIElementAdapters
Imports Infragistics.Win.UltraWinGrid

Imports System.ComponentModel

Imports ZenlaRix.Reports

Imports Infragistics.Win.Printing


Imports NetAdvantage.WorkItems
Imports NetAdvantage.Controllers

Namespace SmartParts
<SmartPart()> _
Public Class vwReasonUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider,IFilteredView 

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The title and description start as fixed resource text followed by the vwReason
        ' description. SetSmartPartInfoInformation overwrites both once the mode or the fill row
        ' is set.
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwReasonDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwReasonDescription)
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler userControlDataGridvwReason.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        Localize()

    End Sub

    Private Sub Localize()
        label1strReasonDescription.Text = StringResources.vwReasonstrReasonDescriptionParameter
    End Sub


#End Region

#Region "Members"
    ''' <summary>
    ''' Decides the title prefix, which double-click event is wired at load, and which work item
    ''' type FillData casts to.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode

    ''' <summary>
    ''' Nothing until SelectHandler stores the current row. Callers read it through SelectedRow
    ''' after the dialog returns OK.
    ''' </summary>
    Private m_RowSelected As DataRow

    Private m_FillByMethod As String = ""

    ''' <summary>
    ''' Optional row that supplies the filter value. LoadDefault reads its strReasonDescription
    ''' column.
    ''' </summary>
    Private m_FillByRow As DataRow

    Private infoProvider As SmartPartInfoProvider

    Private m_Controller As eaReasonController
#End Region

#Region "Public properties"

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ''' <summary>
    ''' CreateNew makes ObjectBuilder create a new controller and inject it while the smart part is
    ''' built.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaReasonController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As eaReasonController)
            Me.m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is already set here. Registers a provider of
    ''' the grid's selected rows in the controller's work item under ISelectedRowsProviderService.
    ''' </summary>
    <OnBuiltUp()> _
Public Sub AddSelectedRowProviderService()
        Dim rowsProvider As New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwReasonDataSet)(Me.userControlDataGridvwReason.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), rowsProvider)
    End Sub

    ''' <summary>
    ''' Refreshing the title here and in FillByRow means the two setters can be called in either
    ''' order.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode

        Set(ByVal Value As WorkWithMode)
            Me.m_WorkWithMode = Value
            Me.SetSmartPartInfoInformation()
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
            Me.SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow

        Get
            Return Me.m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In Select mode the title becomes the Select resource text followed by " eaReason ". The
    ''' description copies the title, so message-box captions match it.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaReason ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaReason ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub

#End Region

#Region "Constructor"

#End Region

#Region "Public methods"

    ''' <summary>
    ''' WorkWithMode must be set before this runs, because it picks the double-click handler. The
    ''' grid is made read-only but keeps row filtering, group-by and single-column sorting. Data
    ''' loads automatically only when LoadDefault found a parameter; otherwise the grid stays empty
    ''' until Refresh or FillAll.
    ''' </summary>
    Private Sub vwReasonUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridvwReason.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler Me.userControlDataGridvwReason.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        Me.userControlDataGridvwReason.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwReason.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwReason.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGridvwReason.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwReason.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwReason.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        Me.LoadDefault()
        If Me.parameterSeted Then
            ' Makes the grid fetch rows in pages. FillAll turns this off only for its own fill.
            Me.userControlDataGridvwReason.DataGrid.FillByPage = True
            Me.FillData()
        End If
    End Sub

    ''' <summary>
    ''' Always clears the parameter box first, so a stale value is never used. A filter is applied
    ''' only when FillByRow carries a usable description.
    ''' </summary>
    Private Sub LoadDefault()

        Me.textstrReasonDescription.Text = ""

        If m_FillByRow IsNot Nothing Then
            Dim parameters As String = ""

            ' Both checks are needed: the row's table may lack the column, and a DBNull value
            ' counts as no filter.
            If m_FillByRow.Table.Columns.Contains("strReasonDescription") AndAlso Not m_FillByRow("strReasonDescription") Is DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrReasonDescription, m_FillByRow("strReasonDescription").ToString(), m_FillByRow.Table.Columns("strReasonDescription").DataType)
                ' Hides the input once the value comes from the caller, so the user cannot change
                ' the filter.
                Me.parameterSeted = True
                Me.textstrReasonDescription.Visible = False
                Me.label1strReasonDescription.Visible = False
                parameters &= "," & m_FillByRow("strReasonDescription").ToString & " "
            End If

            ' Each value is appended as a comma, the value and a space; Substring(1) drops the
            ' leading comma. For example, "Damaged" gives ",Damaged ", and the title ends with
            ' "For Damaged ".
            If Me.parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select & "vwReason " & Deklarit.Resources.Resources.For & " " & parameters.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & "vwReason " & Deklarit.Resources.Resources.For & " " & parameters.Substring(1)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Set to True only in LoadDefault. It controls whether the load routine fills the grid
    ''' automatically.
    ''' </summary>
    Private parameterSeted As Boolean

    Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

#End Region

#Region "Controls handlers"
    ''' <summary>
    ''' Sends the text-box value as the grid parameter, fills the grid, then publishes the grid's
    ''' DataSet to the work item. The cast must match the mode: Select expects
    ''' eaReasonSelectionListWorkItem, and any other mode expects vwReasonWorkWithWorkItem.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Me.userControlDataGridvwReason.ParameterstrReasonDescription = Me.textstrReasonDescription.Text
            Me.userControlDataGridvwReason.Fill()
            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(Me.m_Controller.WorkItem, eaReasonSelectionListWorkItem).DataSet = Me.userControlDataGridvwReason.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, vwReasonWorkWithWorkItem).DataSet = Me.userControlDataGridvwReason.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub


    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor).SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a detached row with the same single column that GetParameterDataTable defines,
    ''' holding the current text-box value.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim parameterTable As DataTable = GetParameterDataTable()
        Dim parameterRow As DataRow = parameterTable.NewRow()

        parameterRow("strReasonDescription") = Me.textstrReasonDescription.Text
        Return parameterRow
    End Function


    ''' <summary>
    ''' Shared, so callers can build a FillByRow with the column name that LoadDefault looks for.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim parameterTable As New DataTable("Parameters")

        Dim col As New DataColumn("strReasonDescription", GetType(String))
        parameterTable.Columns.Add(col)

        Return parameterTable
    End Function

#End Region

#Region "Grid handlers"

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub

    ''' <summary>
    ''' Activates the first row only when the grid has one.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGridvwReason.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwReason.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwReason.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Has an event-handler signature so it can be attached to events that carry
    ''' ComponentEventArgs. It refills with the current parameter.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' Saves the paging flag and turns it off so the fill fetches all rows at once. The Finally
    ''' block restores the flag even if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean = Me.userControlDataGridvwReason.DataGrid.FillByPage
            Me.userControlDataGridvwReason.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwReason.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as displayed to the chosen .xls file, then opens that file through the
    ''' shell. Cancelling the dialog does nothing.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using saveDialog As New SaveFileDialog
            saveDialog.DefaultExt = "xls"
            saveDialog.Filter = "Excel file (*.xls)|*.xls"
            If saveDialog.ShowDialog() = DialogResult.OK Then

                Using u As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()

                u.Export(Me.userControlDataGridvwReason.DataGrid, saveDialog.FileName)
                End Using

                System.Diagnostics.Process.Start(saveDialog.FileName)

            End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The preview dialog is attached to the grid print document only on first use, when it has no
    ''' document. That setup runs regardless of status, but the preview is shown only while the work
    ''' item is Active.
    ''' </summary>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)

        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""

        End If
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens unless InValidState holds.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Setting DialogResult to OK closes the modal parent form, and the caller then reads
            ' SelectedRow.
            Me.m_RowSelected = Me.CurrentDataRow()
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
        If Not Me.CurrentDataRow Is Nothing Then
        End If
    End Sub

#End Region

#Region "Private helpers"

    ''' <summary>
    ''' True only while the work item is Active and the grid has a current row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso _
               Not Me.CurrentDataRow Is Nothing
    End Function

    ''' <summary>
    ''' A CurrentRowIndex of -1 yields Nothing. Any other value is used as an index into the
    ''' control's DataView, and that view row's underlying DataRow is returned.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGridvwReason.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridvwReason.DataView(Me.userControlDataGridvwReason.DataGrid.CurrentRowIndex).Row
            End If

        End Get
    End Property

#End Region


End Class
End Namespace
