' Shows eaSite records in a read-only, filterable grid inside a smart part with two modes: a
' work-with list that hands the current row to an injected controller for insert, update, delete,
' view and copy, and a selection list that records the chosen row and closes its hosting dialog.
' Load, the command handlers and row activation all reach the work item through that controller,
' so it must be set first. WorkWithMode should be set before load, because load uses it to pick
' the double-click handler and FillData uses it to pick the work item type. Local commands and a
' business-component-updated event both trigger refills.
Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.ObjectBuilder
Imports Infragistics.Win.Printing
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Namespace SmartParts

<SmartPartAttribute()> _
Public Class eaSiteWorkWith
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
    Implements IFilteredView

#Region "Component Declarations"

    ''' <summary>
    ''' Holds the title and description shown by the host; it starts from the generic work-with
    ''' title and is rewritten whenever the mode or the filter row is set.
    ''' </summary>
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler and exposed through SelectedRow for the caller of a selection
    ''' dialog.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Passed to the controller on Insert and read by GetValueFromRow; setting it also refreshes
    ''' the title.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    Private m_Controller As eaSiteWorkWithController

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        Me.smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaSiteDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaSiteDescription))
        Me.infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider()
        Me.infoProvider.Items.Add(Me.smartPartInfo1)
        ' Keeps the controller's CurrentRow in step with the grid from construction on, whatever
        ' the mode.
        AddHandler userControlDataGrideaSite.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate
    End Sub

#End Region


#Region "Add SmartPart Information"

    ''' <summary>
    ''' Delegates to the provider holding smartPartInfo1, so hosts see the title as
    ''' SetSmartPartInfoInformation last set it.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Add Controller.   The framework will inject it automatically."
    ''' <summary>
    ''' It is injected automatically since it has the [CreateNew] Attribut.
    ''' </summary>
    ''' <remarks>This way WorkWith SmartPart receives the controller.</remarks>
    <CreateNew()> _
    Public Property Controller() As eaSiteWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaSiteWorkWithController)
            m_Controller = Value
        End Set
    End Property
#End Region

    '*******************************************************************************
    'This Handler adds UltraGridSelectedRowsProviderService.   Similar to smart part
    'it is loaded by the framework 
    '*******************************************************************************
#Region "Add UltraGridSelectedRowsProviderService"

    ''' <summary>
    ''' Registers a selected-rows provider built on the grid with the controller's work item under
    ''' the ISelectedRowsProviderService type; it dereferences m_Controller, so the controller must
    ''' already be injected when the framework calls it.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New UltraGridSelectedRowsProviderService(Of ZenlaRix.eaSiteDataSet)(userControlDataGrideaSite.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), service)
    End Sub

#End Region

#Region " Set Mode ( Select / WorkWith ) "


    ''' <summary>
    ''' Besides retitling the part, the value takes effect at load, where it decides which
    ''' double-click handler is attached and which work item type FillData casts to.
    ''' </summary>
    WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            Me.m_WorkWithMode = Value
            Me.SetSmartPartInfoInformation()
        End Set
    End Property


#End Region

#Region " Set Fill By Method "

    WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            Me.m_FillByMethod = Value
        End Set
    End Property

#End Region

#Region " Set Fill By DataRow "

    WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            Me.m_FillByRow = Value
            Me.SetSmartPartInfoInformation()
        End Set
    End Property

#End Region


#Region "GetDataObjectSelected (Metodo para retornar objeto seleccionado)"

    ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return Me.m_RowSelected
        End Get
    End Property

#End Region

    ''' <summary>
    ''' For example, in Select mode the title becomes the localized Select word followed by " eaSite
    ''' "; any other mode uses the Workwith word. The description always copies the title, and
    ''' ShowMessage uses it as the message box caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaSite ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaSite ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub


#Region "Handle Form Load Event"

    ''' <summary>
    ''' Editing, deleting and adding rows in the grid are switched off, which leaves changes to the
    ''' controller commands, while row filtering and single-column header sorting stay on; the grid
    ''' is then filled.
    ''' </summary>
    Private Sub eaSiteWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGrideaSite.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGrideaSite.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If
        Me.userControlDataGrideaSite.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaSite.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaSite.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGrideaSite.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGrideaSite.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        FillData()
    End Sub

#End Region

#Region "Fill All Records "

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.SelectHandler(sender, e)
    End Sub


    ''' <summary>
    ''' Always fills with the grid's "Fill" method, then hands the filled DataSet to the work item;
    ''' DirectCast throws if the work item is not the type that matches the current mode. Only
    ''' Deklarit.Exception is caught and shown in a message box, and other exceptions propagate to
    ''' the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Dim method As String = Me.m_FillByMethod
            Me.userControlDataGrideaSite.FillMethod = "Fill"
            Me.userControlDataGrideaSite.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                DirectCast(Me.m_Controller.WorkItem, eaSiteSelectionListWorkItem).DataSet = Me.userControlDataGrideaSite.DataView.Table.DataSet
            Else
                DirectCast(Me.m_Controller.WorkItem, eaSiteWorkWithWorkItem).DataSet = Me.userControlDataGrideaSite.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            Me.ShowMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prefers the column named after the field's super type when the filter row's table has it,
    ''' and otherwise falls back to the plain field name; m_FillByRow must be set.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        If Me.m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return Me.m_FillByRow(fieldSuperTypeName)
        Else
            Return Me.m_FillByRow(fieldName)
        End If
    End Function

#End Region

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


#Region "Grid Event Handler "

#Region "Default Action is Update in Workwith mode and Select in Select mode on Grid Double Click "

    ''' <summary>
    ''' Ignored while the grid is still loading; it runs the default update action only when there
    ''' is both an active row and an active cell.
    ''' </summary>
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

        If userControlDataGrideaSite.DataGrid.GridLoading Then Exit Sub
        If Not CType(userControlDataGrideaSite.DataGrid, UltraGrid).ActiveRow Is Nothing AndAlso _
           Not userControlDataGrideaSite.DataGrid.ActiveCell Is Nothing Then
            DefaultAction()
        End If
    End Sub

    Private Sub DefaultAction()
        If InValidState() Then
            m_Controller.Update(CurrentDataRow)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Activates the first row only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGrideaSite.DataGrid.Rows.Count > 0 AndAlso _
           Not Me.userControlDataGrideaSite.DataGrid.Rows(0) Is Nothing Then
            userControlDataGrideaSite.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Refresh Datagrid when business component updates are raised"

    ''' <summary>
    ''' Subscribed through the event broker to the eaSite business-component-updated topic and run
    ''' on the UI thread even when published from another thread; any update of that component
    ''' triggers a full refill.
    ''' </summary>
    <Microsoft.Practices.CompositeUI.EventBroker.EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaSite", Thread:=Microsoft.Practices.CompositeUI.EventBroker.ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

#End Region

#Region " Local Commands Handlers "

    ''' <summary>
    ''' Turns off paging for one fill so every record loads, and restores the previous paging
    ''' setting in Finally even if the fill throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim fillByPage As Boolean = userControlDataGrideaSite.DataGrid.FillByPage
            userControlDataGrideaSite.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGrideaSite.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub


    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub


    ''' <summary>
    ''' Needs only an active work item, not a current row, and passes the filter row, which is
    ''' Nothing until FillByRow is set.
    ''' </summary>
    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            m_Controller.Insert(Me.m_FillByRow)
        End If
    End Sub

    ''' <summary>
    ''' Update, Delete, View and Copy all act on the current grid row and do nothing unless
    ''' InValidState holds.
    ''' </summary>
    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Update(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Delete(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.View(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.Copy(CurrentDataRow)
        End If
    End Sub

    ''' <summary>
    ''' The dialog is disposed by Using; after export, the file is opened with whatever program the
    ''' system associates with .xls.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.DefaultExt = "xls"
            saveFileDialog1.Filter = "Excel file (*.xls)|*.xls"
            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim exporter As New UltraGridExcelExporter()
                exporter.Export(userControlDataGrideaSite.DataGrid, saveFileDialog1.FileName)
                System.Diagnostics.Process.Start(saveFileDialog1.FileName)
            End If
            End Using
        End If
    End Sub

#Region "Print Command"

    ''' <summary>
    ''' Attaches the grid print document to the preview dialog on first use only; the preview is
    ''' then shown modally only while the work item is active.
    ''' </summary>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Records the current row for SelectedRow before closing; with no current row or an inactive
    ''' work item, nothing is recorded and the dialog stays open.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_RowSelected = CurrentDataRow
            ' Setting DialogResult closes the modal parent form, so this control must be hosted in
            ' a form.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Leaves the controller's CurrentRow unchanged when the grid has no current row.
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
        If Not CurrentDataRow Is Nothing Then
            Me.m_Controller.CurrentRow = CurrentDataRow
        End If
    End Sub

    ''' <summary>
    ''' True only when the work item is active and the grid has a current row; the row-based
    ''' commands and the default double-click action use it as their guard.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso _
                    Not CurrentDataRow Is Nothing
    End Function


#Region " Private Properties"

    ''' <summary>
    ''' Same lookup as in the grid control: the grid position is mapped through its DataView to the
    ''' DataRow, and -1 gives Nothing.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGrideaSite.DataGrid.CurrentRowIndex = -1 Then Return Nothing
            Return userControlDataGrideaSite.DataView.Item(userControlDataGrideaSite.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

#End Region

End Class
End Namespace
