' A grid screen that lists eaDepreciation records and works in one of two modes: browsing with
' edit commands, or picking a single record for a calling dialog. The host sets WorkWithMode,
' FillMethod and FillByRow through IFilteredView before the control loads. On Load the control
' wires the double-click behaviour for the mode, makes the grid read-only and calls FillData,
' which chooses a fill query, fills the grid and gives the resulting DataSet to the work item. The
' command handlers pass the row at the grid's current index to the controller, and only while the
' work item is active. Activating a row updates the controller's CurrentRow, and a
' BusinessComponentUpdated event refills the grid.
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.EventBroker

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Resources

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinPrintPreviewDialog
Imports ZenlaRix
Imports System.Drawing.Printing
Imports System.IO
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports System.Windows.Forms

Namespace SmartParts

''' <summary>
''' Serves two roles: a CompositeUI smart part whose title and description come from infoProvider,
''' and an IFilteredView that the host configures before Load.
''' </summary>
<SmartPart()> _
Public Class eaDepreciationWorkWith
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView

    Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This uses the generic work-with title for both title and description.
        ' SetSmartPartInfoInformation replaces it when WorkWithMode or FillByRow is set.
        smartPartInfo1 = New SmartPartInfo( _
               String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaDepreciationDescription), _
               String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaDepreciationDescription))

        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        ' Registered in the constructor, so the controller's CurrentRow follows every row
        ' activation, including activations that happen while the grid fills.
        AddHandler userControlDataGrideaDepreciation.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

    End Sub

#Region " Razor Implementation "
    ''' <summary>
    ''' The provider holds the single smartPartInfo1 instance. SetSmartPartInfoInformation changes
    ''' that same object, so title changes reach whoever asks for it.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region " Dynamic Properties "
    ''' <summary>
    ''' CreateNew tells ObjectBuilder to build a fresh controller and inject it here when the smart
    ''' part is built up.
    ''' </summary>
    <CreateNewAttribute()> _
    Public Property Controller() As eaDepreciationWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaDepreciationWorkWithController)
            m_Controller = Value
        End Set
    End Property
    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is already set. The service is registered
    ''' under the ISelectedRowsProviderService key in the controller's work item, which lets other
    ''' components read the grid's selected rows.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New UltraGridSelectedRowsProviderService(Of eaDepreciationDataSet)(userControlDataGrideaDepreciation.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
    End Sub


    ''' <summary>
    ''' Set this before Load. Load picks the double-click wiring from it, and FillData picks which
    ''' work item type to cast to.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' FillData matches this string exactly. Any other value, including the default empty string,
    ''' falls back to the unfiltered "Fill".
    ''' </summary>
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Supplies the key values for the filtered fills and is also passed to the controller on
    ''' Insert.
    ''' </summary>
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Set only by SelectHandler, so it stays Nothing until the user picks a row.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property
#End Region

#Region " Member Variables "
    Dim smartPartInfo1 As SmartPartInfo
    Private m_Controller As eaDepreciationWorkWithController
    Private m_WorkWithMode As WorkWithMode
    Private m_RowSelected As DataRow
    ''' <summary>
    ''' Starts as an empty string, so FillData's Select Case reaches Case Else when the host never
    ''' sets a fill method.
    ''' </summary>
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Nothing when unfiltered. The filtered fill paths and GetValueFromRow read from it without
    ''' checking.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
#End Region

#Region " Private Properties and Methods "
    'Definimos aca el titulo del smartpart para no incluirlos 
    'en el resources de Resources.resx
    Private Sub SetSmartPartInfoInformation()
        ' In Selection mode the title becomes the Select resource text followed by "
        ' eaDepreciation ". Description copies the title, and ShowMessage uses it as the message
        ' box caption.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            smartPartInfo1.Title = String.Format("{0} eaDepreciation ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaDepreciation ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub
    'Cuando se quiere acceder a la autentificacion, los class members no estan aun
    'creados
    Private Sub eaDepreciationWorkWith_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In Selection mode, a plain double-click on the grid selects the row and closes the
        ' parent dialog. Otherwise, double-clicking a row opens it for update through
        ' DefaultAction.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            AddHandler CType(userControlDataGrideaDepreciation.DataGrid, Control).DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGrideaDepreciation.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' The grid cannot be edited inline, so all changes go through the controller commands. Row
        ' filtering and multi-column sorting by header click stay enabled.
        userControlDataGrideaDepreciation.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGrideaDepreciation.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGrideaDepreciation.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        userControlDataGrideaDepreciation.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGrideaDepreciation.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti
        ' The first fill happens here rather than in the constructor, so the host properties set
        ' before Load are already in place.
        FillData()
    End Sub
    Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub
    Public Overridable Sub FillData()

        ' Exception handling
        Try

            ' Each filtered branch sets the user control's FillMethod and its parameter before the
            ' shared Fill call below.
            Select Case m_FillByMethod
                Case "FillByAssetID"
                    FillFillByAssetID()
                Case "FillByDepreciationClassID"
                    FillFillByDepreciationClassID()
                Case Else
                    userControlDataGrideaDepreciation.FillMethod = "Fill"
            End Select

            ' Runs whichever query and parameter were set on the user control just above.
            userControlDataGrideaDepreciation.Fill()

            ' DirectCast needs an eaDepreciationSelectionListWorkItem in Selection mode and an
            ' eaDepreciationWorkWithWorkItem otherwise. A different type raises
            ' InvalidCastException, which the Deklarit.Exception handler below does not catch.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                DirectCast(m_Controller.WorkItem, eaDepreciationSelectionListWorkItem).DataSet = userControlDataGrideaDepreciation.DataView.Table.DataSet
            Else
                'Just in case the user control has changed and it's no set the main dataset
                DirectCast(m_Controller.WorkItem, eaDepreciationWorkWithWorkItem).DataSet = userControlDataGrideaDepreciation.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ' Only Deklarit.Exception is caught and shown to the user; every other exception
            ' propagates to the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub
    Private Sub FillFillByAssetID()
        Dim strTitle As String = ""
        userControlDataGrideaDepreciation.FillMethod = "FillByAssetID"
        ' The value is converted to Long, so a DBNull in the row raises InvalidCastException.
        userControlDataGrideaDepreciation.FillByAssetIDAssetID = CType(GetValueFromRow("AssetID", "AssetID"), Long)
        ' The leading comma is removed later by Substring(1). For AssetID 42, strTitle is ",42 ",
        ' and in work-with mode the text becomes the Workwith resource, "eaDepreciation ", the For
        ' resource, a space, and "42 ".
        strTitle &= "," & userControlDataGrideaDepreciation.FillByAssetIDAssetID.ToString & " "
        'Si getDescription devuelve texto, se usa este titulo
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            ' This sets Me.Text, the control's own text, which is separate from
            ' smartPartInfo1.Title.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                Me.Text = Deklarit.Resources.Resources.Select & _
                "eaDepreciation " & _
                Deklarit.Resources.Resources.For & _
                " " & _
                strTitle.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith & _
                "eaDepreciation " & _
                Deklarit.Resources.Resources.For & _
                " " & _
                strTitle.Substring(1)
            End If
        End If
    End Sub
    Private Sub FillFillByDepreciationClassID()
        Dim strTitle As String = ""
        userControlDataGrideaDepreciation.FillMethod = "FillByDepreciationClassID"
        ' Same pattern as FillFillByAssetID, but keyed by DepreciationClassID. For ID 7, strTitle
        ' is ",7 " and the text ends in "7 ".
        userControlDataGrideaDepreciation.FillByDepreciationClassIDDepreciationClassID = CType(GetValueFromRow("DepreciationClassID", "DepreciationClassID"), Long)
        strTitle &= "," & userControlDataGrideaDepreciation.FillByDepreciationClassIDDepreciationClassID.ToString & " "
        'Si getDescription devuelve texto, se usa este titulo
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                Me.Text = Deklarit.Resources.Resources.Select & _
                "eaDepreciation " & _
                Deklarit.Resources.Resources.For & _
                " " & _
                strTitle.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith & _
                "eaDepreciation " & _
                Deklarit.Resources.Resources.For & _
                " " & _
                strTitle.Substring(1)
            End If
        End If
    End Sub
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        'Devuelve el campo por supertype si existe y sino el que se le manda.
        '(Es el comportamiento que se da cuando se hace un fill 
        'by algun concepto hacia un child 
        'del mismo roott (a traves de un dataview).
        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow(fieldSuperTypeName)
        Else
            Return m_FillByRow(fieldName)
        End If
    End Function
    Private Sub ShowMessage(ByVal msg As String)
        ' The caption is the mode-dependent description set in SetSmartPartInfoInformation.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        ' Double-clicks are ignored while the grid is still loading. The action also requires both
        ' an active row and an active cell.
        If userControlDataGrideaDepreciation.DataGrid.GridLoading Then Return
        If Not userControlDataGrideaDepreciation.DataGrid.ActiveRow Is Nothing AndAlso _
            Not userControlDataGrideaDepreciation.DataGrid.ActiveCell Is Nothing Then

            DefaultAction()
        End If
    End Sub

    ''' <summary>
    ''' Has the same effect as the Update command and the same active-work-item and current-row
    ''' guard.
    ''' </summary>
    Private Sub DefaultAction()
        If InValidState() Then
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    Private Sub DataGrid_SetFocus()
        If userControlDataGrideaDepreciation.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGrideaDepreciation.DataGrid.Rows(0) Is Nothing Then
            userControlDataGrideaDepreciation.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' ThreadOption.UserInterface makes FillData run on the UI thread whichever thread publishes
    ''' the topic.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaDepreciation", Thread:=ThreadOption.UserInterface)> _
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub
#End Region

#Region " Local Command Handlers "
    ''' <summary>
    ''' Paging is switched off so that FillData loads every row. Finally restores the previous
    ''' paging setting even if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim FillByPage As Boolean = userControlDataGrideaDepreciation.DataGrid.FillByPage
            userControlDataGrideaDepreciation.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGrideaDepreciation.DataGrid.FillByPage = FillByPage
            End Try
        End If
    End Sub
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Like the other commands, this does nothing unless the work item is active.
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Passes the filter row, which is Nothing when the list is unfiltered, rather than the
            ' current grid row.
            m_Controller.Insert(m_FillByRow)
        End If
    End Sub

    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.Delete(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("View")> _
        Public Sub View(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.View(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.Copy(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Using disposes the dialog afterwards. After export, Process.Start opens the saved
            ' file with whatever the shell associates with .xls.
            Using fSaveFile As New SaveFileDialog
            fSaveFile.DefaultExt = "xls"
            fSaveFile.Filter = "Excel file (*.xls)|*.xls"
            If fSaveFile.ShowDialog().Equals(DialogResult.OK) Then
                Dim exporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                exporter.Export(userControlDataGrideaDepreciation.DataGrid, fSaveFile.FileName)
                System.Diagnostics.Process.Start(fSaveFile.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' The preview dialog is set up lazily on the first Print: it is bound to the grid print
        ' document and its names are cleared. This setup runs even when the work item is not
        ' active, but the dialog is shown only when it is active.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' The row is stored before DialogResult is set. Setting the parent form's DialogResult
        ' closes that form when it is modal, and the caller then reads SelectedRow.
        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only a real row is pushed, so the controller keeps its last row when the grid has no
        ' current row.
        If Not Me.CurrentDataRow Is Nothing Then
            m_Controller.CurrentRow = Me.CurrentDataRow
        End If
    End Sub

#End Region

#Region " Helper Methods "
    ''' <summary>
    ''' Returns True only when the work item is active and the grid has a current row. Every command
    ''' that acts on a single row depends on this.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' -1 means there is no current row. Otherwise the grid index is applied to the
            ' DataView; for example, index 3 yields DataView.Item(3).Row.
            If (userControlDataGrideaDepreciation.DataGrid.CurrentRowIndex = -1) Then

                Return Nothing
            Else
                Return userControlDataGrideaDepreciation.DataView.Item(userControlDataGrideaDepreciation.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region


End Class

End Namespace
