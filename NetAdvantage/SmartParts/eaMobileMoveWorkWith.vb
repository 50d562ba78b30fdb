' Shows eaMobileMove records in the embedded grid control and routes grid and menu commands to an
' injected eaMobileMoveWorkWithController. The CompositeUI builder creates the controller, then
' AddSelectedRowProviderService registers the grid's selection in the controller's work item. The
' host sets WorkWithMode and FillByRow; on Load the view picks its double-click behaviour by mode,
' makes the grid read-only with filtering and sorting, and fills it. FillData hands the loaded
' DataSet to the work item, cast to a selection-list or work-with work item according to the mode.
' Row-level commands run only when the work item is active and a current row exists.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports System.Drawing
Imports System.Runtime.CompilerServices

Namespace SmartParts
<SmartPart()> _
Partial Public Class eaMobileMoveWorkWith
	Inherits UserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

    Public Sub New()
        InitializeComponent()
        ' Title and description both start from the WorkWithTitle format.
        ' SetSmartPartInfoInformation overwrites both once a mode or FillByRow is assigned.
        smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileMoveDescription), _
         String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileMoveDescription))
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' This handler is attached before the Controller is injected. It relies on m_Controller
        ' being set by the time a row is first activated.
        AddHandler userControlDataGrideaMobileMove.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
    End Sub

#Region "Implements IFilteredView"

    Private smartPartInfo1 As SmartPartInfo
    Private infoProvider As SmartPartInfoProvider

    ''' <summary>
    ''' Passes the call to the provider, whose only item is smartPartInfo1.
    ''' </summary>
    Public Shadows Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Controller & Services"

    Private m_Controller As eaMobileMoveWorkWithController

    ''' <summary>
    ''' CreateNew makes the builder create a fresh controller for this view instead of locating an
    ''' existing one.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaMobileMoveWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaMobileMoveWorkWithController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after injection, so Controller and its WorkItem exist here. Other components
    ''' in the work item can then ask ISelectedRowsProviderService for the grid's selected rows.
    ''' </summary>
    <OnBuiltUp()> _
    Public Shadows Sub AddSelectedRowProviderService()
        Dim selectedRowsProviderService As New UltraGridSelectedRowsProviderService(Of ZenlaRix.eaMobileMoveDataSet)(Me.userControlDataGrideaMobileMove.DataGrid)
        Me.Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowsProviderService)
    End Sub

#End Region

#Region "Properties FillByRow"

    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Load and FillData read this value, so it must be set before the control loads to pick the
    ''' double-click behaviour. Setting it also retitles the smart part.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Private m_RowSelected As System.Data.DataRow
    Private m_FillByMethod As String = ""
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    Private m_FillByRow As System.Data.DataRow
    ''' <summary>
    ''' InsertHandler passes this row to Controller.Insert. It stays Nothing unless the host assigns
    ''' it.
    ''' </summary>
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    ''' <summary>
    ''' Only SelectHandler sets this. It stays Nothing until the user confirms a choice, and the
    ''' caller reads it after the parent form returns OK.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In Select mode the title becomes the Select resource followed by " eaMobileMove ". The
    ''' description copies the title, so message boxes from ShowMessage carry the same caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileMove ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileMove ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub

#End Region

#Region "Events WorkWith"

    Private Sub eaMobileMoveWorkWith_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' In Select mode any double-click on the grid selects the current row and closes the
        ' dialog. Otherwise only a double-click on a row opens it for update.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGrideaMobileMove.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGrideaMobileMove.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If
		' The grid is read-only, so every change has to go through the controller commands.
		userControlDataGrideaMobileMove.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
		userControlDataGrideaMobileMove.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
		userControlDataGrideaMobileMove.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

		' Lets users filter rows and sort by one column at a time by clicking its header.
		userControlDataGrideaMobileMove.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
		userControlDataGrideaMobileMove.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' The grid is filled only after the handlers and layout above are in place.
        FillData()
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try
            Dim fillByMethod As String = m_FillByMethod
            ' The grid's fill method is reset to "Fill" before every fill, so refreshes always use
            ' that method.
            userControlDataGrideaMobileMove.FillMethod = "Fill"
            userControlDataGrideaMobileMove.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The work item type is chosen by mode. If the controller's work item is of the
                ' other type, CType throws InvalidCastException, which the Catch below does not
                ' handle.
                CType(m_Controller.WorkItem, eaMobileMoveSelectionListWorkItem).DataSet = userControlDataGrideaMobileMove.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, eaMobileMoveWorkWithWorkItem).DataSet = userControlDataGrideaMobileMove.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the column named fieldSuperTypeName when FillByRow's table has one, otherwise the
    ''' column named fieldName. m_FillByRow must not be Nothing.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow.Item(fieldSuperTypeName)
        Else
            Return m_FillByRow.Item(fieldName)
        End If

    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

        ' Double-clicks are ignored while the grid is still loading.
        If userControlDataGrideaMobileMove.DataGrid.GridLoading Then
            Exit Sub
        End If

        ' Both an active row and an active cell must exist before the row is opened.
        If Not IsNothing(userControlDataGrideaMobileMove.DataGrid.ActiveRow) AndAlso _
         Not IsNothing(userControlDataGrideaMobileMove.DataGrid.ActiveCell) Then
            Me.DefaultAction()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard and controller call as the Update command.
    ''' </summary>
    Private Sub DefaultAction()
        If Me.InValidState Then
            Me.m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    ''' <summary>
    ''' Activates the first row when the grid has any rows; an empty grid is left as it is.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGrideaMobileMove.DataGrid.Rows.Count > 0 AndAlso _
         Not IsNothing(userControlDataGrideaMobileMove.DataGrid.Rows(0)) Then
            userControlDataGrideaMobileMove.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Runs on the UI thread whenever this topic is published, so the grid reloads after
    ''' eaMobileMove changes elsewhere. Unlike the Refresh command, it does not check the work item
    ''' status.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaMobileMove", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        Me.FillData()
    End Sub

    <LocalCommandHandler("FillAll")> _
	Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
		If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
       		' For example, if FillByPage is True it is switched off for this one FillData so all
       		' rows load. Finally restores True even if FillData throws.
       		Dim fillByPage As Boolean = Me.userControlDataGrideaMobileMove.DataGrid.FillByPage
       		Me.userControlDataGrideaMobileMove.DataGrid.FillByPage = False
       		Try
       			Me.FillData()
       		Finally
       			Me.userControlDataGrideaMobileMove.DataGrid.FillByPage = fillByPage
       		End Try
		End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Insert needs only an active work item, not a current row. FillByRow may be Nothing here.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.m_Controller.Insert(Me.m_FillByRow)
        End If
    End Sub

    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            Me.m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            Me.m_Controller.Delete(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            Me.m_Controller.View(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            Me.m_Controller.Copy(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Using disposes the dialog on every path out of the block.
            Using saveFileDialog As New SaveFileDialog
            saveFileDialog.DefaultExt = "xls"
            saveFileDialog.Filter = "Excel file (*.xls)|*.xls"

            If saveFileDialog.ShowDialog = DialogResult.OK Then
                Dim excelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                excelExporter.Export(userControlDataGrideaMobileMove.DataGrid, saveFileDialog.FileName)
                ' Opens the exported file in whatever application the shell associates with .xls.
                System.Diagnostics.Process.Start(saveFileDialog.FileName)
            End If
            End Using
        End If

    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)

        ' The preview dialog is bound to the grid's print document only on the first call; later
        ' calls reuse that setup.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then

            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""

        End If

        ' The setup above runs even when the work item is inactive; only showing the preview is
        ' guarded.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' The row is stored before DialogResult is set, because setting the parent form's
            ' DialogResult closes a modal parent and the caller then reads SelectedRow.
            m_RowSelected = CurrentDataRow
            ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
        ' Keeps the controller's CurrentRow in step with the row the user activates. When there is
        ' no current row, the old value is left in place.
        If Not CurrentDataRow Is Nothing Then
            Me.m_Controller.CurrentRow = CurrentDataRow
        End If

    End Sub
#End Region

#Region "Methods Not Implemented Yet"

    ''' <summary>
    ''' This is the guard for every row-level command: the work item must be active and a current
    ''' row must exist.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing)
    End Function

    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' A CurrentRowIndex of -1 means no current row. Otherwise the index is applied to the
            ' inner control's DataView, so it follows the view's order.
            If userControlDataGrideaMobileMove.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGrideaMobileMove.DataView.Item(userControlDataGrideaMobileMove.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

End Class
End Namespace
