' Lists vwCommsLocation rows in a read-only grid inside a smart part, either for browsing or for
' picking one row in select mode. The WorkWithMode and FillByRow setters rebuild the title held in
' smartPartInfo1. On load, the mode decides which double-click handler is attached, editing is
' locked and a paged fill runs. FillData then hands the filled DataSet to the controller's work
' item. The FillAll, Refresh, ExportExcel, Print and Select commands check that the work item is
' Active before they fill, export, show the preview or select. The controller must be injected
' before AddSelectedRowProviderService or any fill runs, because both dereference it.
Imports System.Data

Imports Deklarit
Imports Deklarit.Win
Imports Deklarit.Exception
Imports Infragistics.Win.UltraWinGrid

Imports System.Data.Common
Imports System.Windows.Forms
Imports Deklarit.Win.Common
Imports Deklarit.Win.Common.Form

Imports ZenlaRix
Imports ZenlaRix.BusinessLogic
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI

Namespace SmartParts
    <SmartPart()> Public Class vwCommsLocationUserControl
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfoProvider
        Implements Deklarit.Practices.CompositeUI.IFilteredView

#Region " Global Declarations "
        ''' <summary>
        ''' Single info object registered in infoProvider; its Title and Description are rewritten
        ''' by SetSmartPartInfoInformation, and Description doubles as the message box caption.
        ''' </summary>
        Private smartPartInfo1 As SmartPartInfo
        ''' <summary>
        ''' Holds the enum's zero value until set; it is read in the Load handler, so it must be
        ''' assigned before the control loads to affect the double-click wiring.
        ''' </summary>
        Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
        ''' <summary>
        ''' Assigned only by SelectHandler and exposed through SelectedRow.
        ''' </summary>
        Private m_RowSelected As DataRow
        Private m_FillByMethod As String = ""
        Private m_FillByRow As DataRow
        Private infoProvider As SmartPartInfoProvider
#End Region

        Private m_Controller As NetAdvantage.Controllers.vwCommsLocationController

#Region "Dispose"

        Public Sub New()
            MyBase.New()
            InitializeComponent()
            ' Initial strings join resource prefixes with the view description;
            ' SetSmartPartInfoInformation replaces both once the mode or fill row is set.
            smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwCommsLocationDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwCommsLocationDescription)
            infoProvider = New SmartPartInfoProvider
            infoProvider.Items.Add(smartPartInfo1)
            ' Wired in the constructor regardless of mode, unlike the double-click handlers, which
            ' are attached at Load.
            AddHandler userControlDataGridvwCommsLocation.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Me.Localize()
        End Sub

        Private Sub Localize()
        End Sub

        Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function


#End Region

        ''' <summary>
        ''' CreateNew lets the builder create and inject a new controller; m_Controller is Nothing
        ''' until that happens.
        ''' </summary>
        <Microsoft.Practices.ObjectBuilder.CreateNew()> Public Property Controller() As NetAdvantage.Controllers.vwCommsLocationController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.vwCommsLocationController)
                m_Controller = Value
            End Set
        End Property

#Region " Public Methods "

        ''' <summary>
        ''' OnBuiltUp runs after injection, so m_Controller is available here; the grid's selection
        ''' is published to the work item's services under ISelectedRowsProviderService for other
        ''' parts to read.
        ''' </summary>
        <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub AddSelectedRowProviderService()
            Dim service As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of vwCommsLocationDataSet)(Me.userControlDataGridvwCommsLocation.DataGrid)
            m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), service)
        End Sub

        Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
            Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
                m_WorkWithMode = Value
                SetSmartPartInfoInformation()

            End Set
        End Property

        Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
            Set(ByVal Value As DataRow)
                m_FillByRow = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

#End Region

        ''' <summary>
        ''' SelectMode gets the Select resource prefix and every other mode gets Workwith;
        ''' Description copies Title so both always match.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
                smartPartInfo1.Title = String.Format("{0} vwCommsLocation ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} vwCommsLocation ", Deklarit.Resources.Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

        ''' <summary>
        ''' In SelectMode a double-click anywhere on the grid runs Select_Click, which selects the
        ''' current row and closes the dialog; in other modes DoubleClickRow is used instead. The
        ''' grid is then made read-only, with filtering, group-by and single-column sorting.
        ''' </summary>
        Private Sub vwCommsLocationUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
                AddHandler userControlDataGridvwCommsLocation.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridvwCommsLocation.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If
            Me.userControlDataGridvwCommsLocation.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            Me.userControlDataGridvwCommsLocation.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            Me.userControlDataGridvwCommsLocation.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Me.userControlDataGridvwCommsLocation.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            Me.userControlDataGridvwCommsLocation.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            Me.userControlDataGridvwCommsLocation.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            LoadDefault()
            ' Paging is switched on before the first fill so the initial load is paged; FillAll
            ' turns it off only temporarily.
            Me.userControlDataGridvwCommsLocation.DataGrid.FillByPage = True
            FillData()

        End Sub

        Private Sub LoadDefault()

        End Sub


        Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            SelectHandler(sender, e)
        End Sub


        ''' <summary>
        ''' Fills the grid, then stores the DataSet behind the DataView's table on the work item,
        ''' which is cast to vwCommsLocationWorkWithWorkItem. Only the caught library exception type
        ''' is shown to the user; other exceptions propagate.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                userControlDataGridvwCommsLocation.Fill()
                CType(Me.m_Controller.WorkItem, WorkItems.vwCommsLocationWorkWithWorkItem).DataSet = userControlDataGridvwCommsLocation.DataView.Table.DataSet
            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)

            End Try
        End Sub

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Sub


        ''' <summary>
        ''' Selecting all text on entry means typing replaces the whole value.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim editor As UltraNumericEditor = CType(sender, UltraNumericEditor)
            editor.SelectAll()
        End Sub

        Private Function GetParameterRow() As DataRow
            Return Nothing
        End Function

        Public Shared Function GetParameterDataTable() As DataTable
            Return Nothing

        End Function


        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

        End Sub

        Private Sub DefaultAction()

        End Sub

        ''' <summary>
        ''' Activates the first row only when the grid has at least one row.
        ''' </summary>
        Private Sub DataGrid_SetFocus()
            If Me.userControlDataGridvwCommsLocation.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwCommsLocation.DataGrid.Rows(0) Is Nothing Then
                Me.userControlDataGridvwCommsLocation.DataGrid.Rows(0).Activate()
            End If
        End Sub

        ''' <summary>
        ''' Signature matches a component event, so it can be attached as a handler that reloads the
        ''' grid.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
            FillData()
        End Sub

        ''' <summary>
        ''' Paging is turned off so FillData loads every row; Finally restores the previous setting
        ''' even if the fill throws. Nothing happens while the work item is inactive.
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("FillAll")> Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Dim oldFillByPage As Boolean = Me.userControlDataGridvwCommsLocation.DataGrid.FillByPage
                Me.userControlDataGridvwCommsLocation.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    Me.userControlDataGridvwCommsLocation.DataGrid.FillByPage = oldFillByPage
                End Try
            End If
        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Refresh")> Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If

        End Sub

        ''' <summary>
        ''' Runs only while active; if the user cancels the save dialog nothing is exported.
        ''' Otherwise the grid is written to the chosen .xls file, which is then opened with the
        ''' shell's default application.
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim controllerActive As Boolean = m_Controller.WorkItem.Status = WorkItemStatus.Active
            If controllerActive Then
                Using sf As New SaveFileDialog
                sf.DefaultExt = "xls"
                sf.Filter = "Excel file (*.xls)|*.xls"
                controllerActive = sf.ShowDialog = DialogResult.OK
                If controllerActive Then
                    Using export As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                    export.Export(Me.userControlDataGridvwCommsLocation.DataGrid, sf.FileName)
                    End Using
                    System.Diagnostics.Process.Start(sf.FileName)
                End If
                End Using
            End If
        End Sub

        ''' <summary>
        ''' The preview dialog is bound to the grid print document only while its Document is
        ''' Nothing, so this setup runs once. The modal preview is shown only while the work item is
        ''' active.
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Print")> Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim controllerActive As Boolean = IsNothing(ultraPrintPreviewDialog1.Document)

            If controllerActive Then
                ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If
            controllerActive = (m_Controller.WorkItem.Status = WorkItemStatus.Active)
            If controllerActive Then
                CType(ultraPrintPreviewDialog1, System.Windows.Forms.Form).ShowDialog(Me)
            End If
        End Sub

        ''' <summary>
        ''' When active with a current row, stores it for SelectedRow and sets the parent form's
        ''' DialogResult to OK, which closes a modally shown parent.
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Select")> Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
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
        ''' True only when the work item is Active and a current row exists.
        ''' </summary>
        Private Function InValidState() As Boolean
            Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing)
        End Function

        ''' <summary>
        ''' CurrentRowIndex is a position in the DataView, so it follows the view's sort; an index
        ''' of 2 returns DataView(2).Row, the third row as shown, and -1 yields Nothing.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If userControlDataGridvwCommsLocation.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return userControlDataGridvwCommsLocation.DataView(userControlDataGridvwCommsLocation.DataGrid.CurrentRowIndex).Row
            End Get
        End Property

    End Class

End Namespace
