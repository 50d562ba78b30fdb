' Shows xErrorLogging records in a read-only grid inside a composite UI work item, either as a
' browse list or as a selection list. The constructor builds the title info and hooks row
' activation. The object builder then injects the controller and, once the view is built up,
' registers a selected-rows service on the controller's work item. Callers should set
' WorkWithMode, FillMethod and FillByRow before the load handler runs, because it wires
' double-click behaviour by mode and FillData picks the query from those values. Command handlers
' act only while the work item is Active and, for row commands, only when a current row exists.
Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Imports DeKlarit.Resources
Imports DeKlarit.Win.Helper
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.ObjectBuilder
Imports ZenlaRix
Imports NetAdvantage.Controllers


Namespace SmartParts
    '''<summary>
    '''xErrorLoggingWorkWith lets the user search, view and select xErrorLogging records.
    '''</summary>
    <SmartPart()> _
    Partial Public Class xErrorLoggingWorkWith
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
        Implements IFilteredView

        ''' <summary>
        ''' Both title and description start as the generic work-with title; setting WorkWithMode or
        ''' FillByRow later replaces them through SetSmartPartInfoInformation.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            InitializeComponent()

            smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.xErrorLoggingDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.xErrorLoggingDescription))

            ' The provider holds the single info object, so GetSmartPartInfo can answer requests
            ' for it by type.
            infoProvider = New SmartPartInfoProvider()
            infoProvider.Items.Add(smartPartInfo1)

            ' Row activation keeps the controller's CurrentRow in step with the grid; see
            ' DataGrid_AfterRowActivate.
            AddHandler userControlDataGridxErrorLogging.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        End Sub

        Private smartPartInfo1 As SmartPartInfo
        Dim infoProvider As SmartPartInfoProvider

        ''' <summary>
        ''' Delegates to infoProvider, which holds only smartPartInfo1.
        ''' </summary>
        Public Overloads Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

#Region " Controller Injection "

        Private m_Controller As xErrorLoggingWorkWithController

        ''' <summary>
        ''' CreateNew makes the object builder create a fresh controller and inject it through this
        ''' setter when the view is built.
        ''' </summary>
        <CreateNew()> _
        Public Property Controller() As xErrorLoggingWorkWithController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As xErrorLoggingWorkWithController)
                m_Controller = Value
            End Set
        End Property

#End Region

#Region "Service Injection"
        ''' <summary>
        ''' OnBuiltUp runs after injection, so m_Controller is already set here; the service exposes
        ''' the grid's selected rows, typed to xErrorLoggingDataSet, to anything resolving
        ''' ISelectedRowsProviderService from the work item.
        ''' </summary>
        <OnBuiltUp()> _
         Public Sub AddSelectedRowProviderService()
            Dim service As New UltraGridSelectedRowsProviderService(Of xErrorLoggingDataSet)(userControlDataGridxErrorLogging.DataGrid)

            m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
        End Sub
#End Region


#Region "Work With Properties"

        Private m_WorkWithMode As WorkWithMode

        ''' <summary>
        ''' The setter retitles immediately; the stored mode is read again by the load handler and
        ''' FillData, so it must be set before the control loads.
        ''' </summary>
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                SetSmartPartInfoInformation()
            End Set
        End Property
        Private m_RowSelected As DataRow

        ''' <summary>
        ''' Left empty, it falls into Case Else in FillData, which uses the plain "Fill" query.
        ''' </summary>
        Private m_FillByMethod As String = ""
        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' FillFillByUserID reads UserID from this row, so it must be set whenever FillMethod is
        ''' "FillByUserID".
        ''' </summary>
        Private m_FillByRow As DataRow
        Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As DataRow)
                m_FillByRow = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        ''' <summary>
        ''' Stays Nothing until SelectHandler stores the current row.
        ''' </summary>
        Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

        ''' <summary>
        ''' Only the mode affects the text; in Select mode the title is the localized Select word
        ''' followed by " xErrorLogging ". Description copies Title so message boxes use the same
        ''' caption.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.smartPartInfo1.Title = String.Format("{0} xErrorLogging ", Deklarit.Resources.Resources.Select)
            Else
                Me.smartPartInfo1.Title = String.Format("{0} xErrorLogging ", Deklarit.Resources.Resources.Workwith)
            End If

            Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
        End Sub

#End Region

        ''' <summary>
        ''' In Select mode any double click on the grid control selects the current row; otherwise
        ''' only a row double click opens it for update. The grid is then made read-only for delete,
        ''' update and add, with row filtering and single-column header sorting turned on.
        ''' </summary>
        Private Sub xErrorLoggingWorkWith_Load(ByVal sender As Object, ByVal e As EventArgs)
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                AddHandler CType(userControlDataGridxErrorLogging.DataGrid, Control).DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridxErrorLogging.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If

            userControlDataGridxErrorLogging.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False

            userControlDataGridxErrorLogging.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

            userControlDataGridxErrorLogging.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No

            userControlDataGridxErrorLogging.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            userControlDataGridxErrorLogging.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

            ' Loading comes after the layout rules so the fetched rows are shown under them.
            FillData()
        End Sub


        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub


#Region " Event handlers "

        ''' <summary>
        ''' An unknown or empty method name falls back to "Fill". After loading, the grid's DataSet
        ''' is handed to the work item, whose cast must match the mode: Select mode expects an
        ''' xErrorLoggingSelectionListWorkItem. Only Deklarit.Exception is caught and shown; any
        ''' other exception propagates to the caller.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                Select Case m_FillByMethod
                    Case "FillByUserID"
                        FillFillByUserID()
                    Case Else
                        userControlDataGridxErrorLogging.FillMethod = "Fill"
                End Select
                userControlDataGridxErrorLogging.Fill()

                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    CType(m_Controller.WorkItem, WorkItems.xErrorLoggingSelectionListWorkItem).DataSet = userControlDataGridxErrorLogging.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, WorkItems.xErrorLoggingWorkWithWorkItem).DataSet = userControlDataGridxErrorLogging.DataView.Table.DataSet
                End If

            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' strFilter starts with a comma and Substring(1) drops it: for UserID 42 it becomes ",42 "
        ''' and the caption ends in "42 ". The caption is replaced only when the filter row has no
        ''' description.
        ''' </summary>
        Private Sub FillFillByUserID()
            Dim strFilter As String = ""
            Me.userControlDataGridxErrorLogging.FillMethod = "FillByUserID"
            userControlDataGridxErrorLogging.FillByUserIDUserID = GetValueFromRow("UserID", "UserID")
            strFilter &= "," & userControlDataGridxErrorLogging.FillByUserIDUserID.ToString & " "
            If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Resources.Select & "xErrorLogging " & Resources.For & " " & strFilter.Substring(1)
                Else
                    Me.Text = Resources.Workwith & "xErrorLogging " & Resources.For & " " & strFilter.Substring(1)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Prefers the super-type column name and falls back to the field name; with a missing
        ''' column the DataRow indexer throws.
        ''' </summary>
        Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
            If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
                Return m_FillByRow(fieldSuperTypeName)
            Else
                Return m_FillByRow(fieldName)
            End If
        End Function

        ''' <summary>
        ''' The caption comes from smartPartInfo1.Description, which reflects the current mode.
        ''' </summary>
        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>
        ''' Double clicks during loading are ignored, and the default action needs both an active
        ''' row and an active cell.
        ''' </summary>
        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
            If userControlDataGridxErrorLogging.DataGrid.GridLoading Then
                Return
            End If

            If Not userControlDataGridxErrorLogging.DataGrid.ActiveRow Is Nothing AndAlso Not userControlDataGridxErrorLogging.DataGrid.ActiveCell Is Nothing Then
                DefaultAction()
            End If
        End Sub

        ''' <summary>
        ''' Uses the same guard as the Update command: the work item must be Active and a current
        ''' row must exist.
        ''' </summary>
        Private Sub DefaultAction()
            If InValidState() Then
                m_Controller.Update(CurrentDataRow)
            End If
        End Sub

        ''' <summary>
        ''' Activates the first row only when the grid has at least one row.
        ''' </summary>
        Private Sub DataGrid_SetFocus()
            If userControlDataGridxErrorLogging.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridxErrorLogging.DataGrid.Rows(0) Is Nothing Then
                userControlDataGridxErrorLogging.DataGrid.Rows(0).Activate()
            End If
        End Sub
#End Region

#Region " Command handlers "
        ''' <summary>
        ''' The event broker calls this on the UI thread whenever an xErrorLogging business
        ''' component is updated; unlike the Refresh command, it reloads without checking the work
        ''' item status.
        ''' </summary>
        <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/xErrorLogging", Thread:=ThreadOption.UserInterface)> _
                Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            FillData()
        End Sub
        ''' <summary>
        ''' FillByPage is switched off so every row is loaded; Finally restores the saved value even
        ''' if FillData throws.
        ''' </summary>
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
            ' Commands act only while the work item status is Active; otherwise they are
            ' ignored.
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then

                ' Ensure FillByPage property is off to Fill All.
                Dim bFillByPage As Boolean = userControlDataGridxErrorLogging.DataGrid.FillByPage
                userControlDataGridxErrorLogging.DataGrid.FillByPage = False

                Try
                    FillData()
                Finally
                    ' Return FillByPage property.
                    userControlDataGridxErrorLogging.DataGrid.FillByPage = bFillByPage
                End Try

            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        ''' <summary>
        ''' Passes the filter row to the controller, which is Nothing when no FillByRow was set.
        ''' </summary>
        <LocalCommandHandler("Insert")> _
        Public Sub InsertHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                m_Controller.Insert(Me.m_FillByRow)
            End If
        End Sub

        <LocalCommandHandler("Update")> _
        Public Sub UpdateHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.Update(CurrentDataRow)
            End If
        End Sub

        <LocalCommandHandler("Delete")> _
        Public Sub DeleteHandler(ByVal sender As Object, ByVal e As EventArgs)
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
        ''' Cancelling the dialog exports nothing; after exporting, the saved file is opened with
        ''' the shell's associated application.
        ''' </summary>
        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Using dlgSave As New SaveFileDialog
                dlgSave.DefaultExt = "xls"
                dlgSave.Filter = "Excel file (*.xls)|*.xls"
                If dlgSave.ShowDialog() = DialogResult.OK Then
                    Dim ultraGridExcelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                    ultraGridExcelExporter.Export(userControlDataGridxErrorLogging.DataGrid, dlgSave.FileName)
                    System.Diagnostics.Process.Start(dlgSave.FileName)
                End If
                End Using
            End If
        End Sub

        ''' <summary>
        ''' The preview document is attached only on first use and reused afterwards; this setup
        ''' runs even when the work item is inactive, but the dialog opens only while Active.
        ''' </summary>
        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
            If IsNothing(ultraPrintPreviewDialog1.Document) Then
                ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If

            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ultraPrintPreviewDialog1.ShowDialog(Me)
            End If
        End Sub

#Region "Scenario Select xErrorLogging"

        ''' <summary>
        ''' Setting DialogResult on the modal parent form closes it with OK, and the caller then
        ''' reads SelectedRow.
        ''' </summary>
        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_RowSelected = CurrentDataRow
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub
#End Region

        ''' <summary>
        ''' When no row is current, the controller keeps its previous CurrentRow.
        ''' </summary>
        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
            If CurrentDataRow IsNot Nothing Then
                m_Controller.CurrentRow = CurrentDataRow
            End If
        End Sub

#End Region

#Region " Private Methods "
        ''' <summary>
        ''' True only when the status is Active and a current row exists.
        ''' </summary>
        Private Function InValidState() As Boolean
            ' Guards every row-based command, so they do nothing on an empty grid or an inactive
            ' work item.
            Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
        End Function

        ''' <summary>
        ''' CurrentRowIndex indexes the DataView, not the table, so sorting and filtering decide
        ''' which row comes back: index 3 returns DataView(3).Row, and -1 returns Nothing.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If userControlDataGridxErrorLogging.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    Return userControlDataGridxErrorLogging.DataView(userControlDataGridxErrorLogging.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region

    End Class

End Namespace
