' A smart part that lists eaMobileNewLocations rows in an Infragistics grid, either to browse and
' maintain them (work-with mode) or to pick one row and close the hosting dialog (select mode).
' The hosting code sets WorkWithMode, FillMethod and FillByRow through IFilteredView. These
' settings decide the title text, which double-click action is wired up on Load, and whether
' FillData loads every row or only those for a SiteID taken from FillByRow. Each command (insert,
' update, delete, view, copy) is passed to the injected controller, and most of them run only
' while the controller's work item is active. After each fill the loaded DataSet is handed to the
' work item. The list refills when a BusinessComponentUpdated event is published for
' eaMobileNewLocations.
Imports System.ComponentModel

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.EventBroker

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.SmartParts
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Infragistics.Win.Printing
Imports System.Threading
Imports ZenlaRix.eaMobileNewLocationsDataSet
Imports deklarit.Practices.CompositeUI.services
Imports NetAdvantage.Common
Imports Deklarit.Exception

Namespace SmartParts

    <SmartPart()> _
   Partial Public Class eaMobileNewLocationsWorkWith
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

        Public Sub New()
            InitializeComponent()

            ' Title and description start out as the same formatted "work with" text.
            ' SetSmartPartInfoInformation replaces them once a mode or filter row is assigned.
            Me.smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileNewLocationsDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileNewLocationsDescription))

            Me.infoProvider = New SmartPartInfoProvider()
            infoProvider.Items.Add(smartPartInfo1)

            ' Keeps the controller's CurrentRow in step with the grid's active row, so controller
            ' actions see the row the user last activated.
            AddHandler userControlDataGrideaMobileNewLocations.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        End Sub


        Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
            ' Hands the request to the SmartPartInfoProvider, which holds smartPartInfo1.
            Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function


        Private smartPartInfo1 As SmartPartInfo

        ''' <summary>
        ''' Left at its default value until a host sets WorkWithMode. That default is not Select
        ''' unless the enum says otherwise, so an unset view behaves as work-with.
        ''' </summary>
        Private m_WorkWithMode As WorkWithMode
        Private m_RowSelected As DataRow

        Private m_FillByMethod As String = ""
        ''' <summary>
        ''' Row whose SiteID column (or SiteID super-type column) supplies the filter when
        ''' FillMethod is "FillBySiteID". It is also passed to the controller's Insert.
        ''' </summary>
        Private m_FillByRow As DataRow

        Private infoProvider As SmartPartInfoProvider

#Region "Controller"

        ''' <summary>
        ''' CreateNew asks the object builder to create and inject a new controller. Most handlers
        ''' here dereference m_Controller, so they depend on this injection having happened.
        ''' </summary>
        <Microsoft.Practices.ObjectBuilder.CreateNew()> _
        Public Property Controller() As NetAdvantage.Controllers.eaMobileNewLocationsWorkWithController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.eaMobileNewLocationsWorkWithController)
                m_Controller = Value
            End Set
        End Property

        Private m_Controller As NetAdvantage.Controllers.eaMobileNewLocationsWorkWithController
#End Region

#Region "Set Properties"
        ''' <summary>
        ''' Runs after the object builder has built this part and injected the controller. It
        ''' registers a service that reports the grid's selected rows in the controller's work item,
        ''' so other components can ask for the current selection.
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
            Dim ultraGridSelectedRowService As New UltraGridSelectedRowsProviderService(Of ZenlaRix.eaMobileNewLocationsDataSet)(Me.userControlDataGrideaMobileNewLocations.DataGrid)
            'Se agrega el service 
            Me.m_Controller.WorkItem.Services.Add((GetType(ISelectedRowsProviderService)), ultraGridSelectedRowService)
        End Sub

        Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                ' Recomputes the title each time the mode changes, so the smart part shows
                ' "Select" or "Work with" to match.
                SetSmartPartInfoInformation()
            End Set
        End Property

        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As DataRow)
                m_FillByRow = Value
                ' Assigning a filter row also refreshes the title text.
                SetSmartPartInfoInformation()
            End Set
        End Property

        Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' Description is copied from Title, so both always match after this runs.
                smartPartInfo1.Title = String.Format("{0} eaMobileNewLocations ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} eaMobileNewLocations ", Deklarit.Resources.Resources.workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub
#End Region

        Private Sub eaMobileNewLocationsWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)

            ' The mode must be set before Load. In select mode a double-click anywhere on the grid
            ' selects the row and closes the dialog. In work-with mode only a row double-click
            ' opens the current row for update.
            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                AddHandler Me.userControlDataGrideaMobileNewLocations.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler Me.userControlDataGrideaMobileNewLocations.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If

            ' Makes the grid read-only for direct editing: no delete, update or add-new rows.
            ' Filtering and single-column header sorting stay enabled, and changes go through the
            ' controller commands instead.
            Me.userControlDataGrideaMobileNewLocations.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            Me.userControlDataGrideaMobileNewLocations.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            Me.userControlDataGrideaMobileNewLocations.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            Me.userControlDataGrideaMobileNewLocations.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Me.userControlDataGrideaMobileNewLocations.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

            FillData()

        End Sub


        Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            SelectHandler(sender, e)
        End Sub

#Region " Public Methods"
        ''' <summary>
        ''' Chooses the grid's fill method from m_FillByMethod: "FillBySiteID" applies the SiteID
        ''' filter, and any other value, including the empty default, loads everything with "Fill".
        ''' After the fill, the resulting DataSet is stored on the work item, which is cast to the
        ''' selection-list or work-with type according to the mode. Deklarit exceptions are shown in
        ''' a message box instead of being rethrown.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                Select Case m_FillByMethod
                    Case "FillBySiteID"
                        FillFillBySiteID()
                    Case Else
                        userControlDataGrideaMobileNewLocations.FillMethod = "Fill"
                End Select

                userControlDataGrideaMobileNewLocations.Fill()

                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    CType(m_Controller.WorkItem, NetAdvantage.WorkItems.eaMobileNewLocationsSelectionListWorkItem).DataSet = Me.userControlDataGrideaMobileNewLocations.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, NetAdvantage.WorkItems.eaMobileNewLocationsWorkWithWorkItem).DataSet = Me.userControlDataGrideaMobileNewLocations.DataView.Table.DataSet
                End If
            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)
            End Try
        End Sub
#End Region

        ''' <summary>
        ''' Copies the SiteID from the filter row into the grid's fill argument. When the filter row
        ''' has no description, the form caption is built from the ID instead. For example, SiteID
        ''' 42 produces DescriptionValue ",42 ", and Substring(1) removes the leading comma to leave
        ''' "42 ".
        ''' </summary>
        Private Sub FillFillBySiteID()
            Dim DescriptionValue As String = ""

            userControlDataGrideaMobileNewLocations.FillMethod = "FillBySiteID"
            userControlDataGrideaMobileNewLocations.FillBySiteIDSiteID = CType(Me.GetValueFromRow("SiteID", "SiteID"), Long)
            DescriptionValue = DescriptionValue & "," & userControlDataGrideaMobileNewLocations.FillBySiteIDSiteID.ToString & " "
            If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select & "eaMobileNewLocations " & Deklarit.Resources.Resources.For & " " & DescriptionValue.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.WorkWith & "eaMobileNewLocations " & Deklarit.Resources.Resources.For & " " & DescriptionValue.Substring(1)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Prefers the super-type column when the filter row's table has one, and otherwise reads
        ''' the plain field. Both reads assume m_FillByRow was set; it is not checked for Nothing
        ''' here.
        ''' </summary>
        Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object

            If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
                Return m_FillByRow.Item(fieldSuperTypeName)
            End If

            Return m_FillByRow.Item(fieldName)

        End Function

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ' ----------------------------------------------------------------------
        '                         E V E N T H A N D L E R S
        ' ----------------------------------------------------------------------
#Region " Event Handlers"
        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
            ' Ignores double-clicks while the grid is still loading, or when no row or cell is
            ' active, so DefaultAction is only reached from a real cell on an active row.
            If Me.userControlDataGrideaMobileNewLocations.DataGrid.GridLoading Then Return

            If Nothing Is Me.userControlDataGrideaMobileNewLocations.DataGrid.ActiveRow Then Return
            If Nothing Is Me.userControlDataGrideaMobileNewLocations.DataGrid.ActiveCell Then Return

            Me.DefaultAction()
        End Sub
#End Region

#Region "Defaul Action "
        ''' <summary>
        ''' Default action for work-with mode: opens the current row for update. Like the Update
        ''' command, it does nothing when the work item is inactive or no row is current.
        ''' </summary>
        Private Sub DefaultAction()
            If InValidState() Then
                m_Controller.Update(CurrentDataRow)
            End If
        End Sub
#End Region


        Private Sub DataGrid_SetFocus()
            If Me.userControlDataGrideaMobileNewLocations.DataGrid.Rows.Count > 0 Then
                If Not Me.userControlDataGrideaMobileNewLocations.DataGrid.Rows(0) Is Nothing Then
                    Me.userControlDataGrideaMobileNewLocations.DataGrid.Rows(0).Activate()
                End If
            End If
        End Sub

#Region "Thread Option UserInterface"

        ''' <summary>
        ''' Refills the list on the UI thread whenever an eaMobileNewLocations business component
        ''' publishes an update, so the grid reflects the saved changes.
        ''' </summary>
        <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaMobileNewLocations", Thread:=ThreadOption.UserInterface)> _
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            FillData()
        End Sub

        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
            ' Turns off paging so the fill loads every row, then restores the previous setting in
            ' Finally, even if FillData throws an exception it does not catch.
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Dim l_FillByPage As Boolean = userControlDataGrideaMobileNewLocations.DataGrid.FillByPage
                userControlDataGrideaMobileNewLocations.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    userControlDataGrideaMobileNewLocations.DataGrid.FillByPage = l_FillByPage
                End Try
            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        <LocalCommandHandler("Insert")> _
        Public Sub InsertHandler(ByVal sender As Object, ByVal e As EventArgs)
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Passes the filter row (possibly Nothing) to the controller, presumably so a new
                ' record can start out with the filtered SiteID.
                m_Controller.Insert(m_FillByRow)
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


#Region "Export Excel"
        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Lets the user pick an .xls target, exports the grid's contents there, and then
                ' opens the file with the program associated with that extension. Cancelling the
                ' dialog exports nothing.
                Using fd As New System.Windows.Forms.SaveFileDialog

                fd.DefaultExt = "xls"
                fd.Filter = "Excel file (*.xls)|*.xls"

                If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim exporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

                    exporter.Export(userControlDataGrideaMobileNewLocations.DataGrid, fd.FileName)
                    System.Diagnostics.Process.Start(fd.FileName)

                End If
                End Using
            End If

        End Sub
#End Region

#End Region

#Region "printing" 'Print

        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)

            ' Attaches the grid print document to the preview dialog on first use only. This setup
            ' runs even when the work item is inactive; only the dialog display is gated.
            If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
                Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
                Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
                Me.ultraPrintPreviewDialog1.Text = ""
            End If
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ultraPrintPreviewDialog1.ShowDialog(Me)
            End If

        End Sub
#End Region

        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The caller reads SelectedRow after the form closes.
                m_RowSelected = Me.CurrentDataRow
                ' Setting DialogResult on the modal parent form closes it with OK.
                Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End Sub


        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
            If CurrentDataRow Is Nothing Then Exit Sub
            m_Controller.CurrentRow = Me.CurrentDataRow
        End Sub

        Private Function InValidState() As Boolean
            ' Returns True only when the work item is active and the grid has a current row. Every
            ' row command checks this before calling the controller.
            Return Not (m_Controller.WorkItem.Status <> WorkItemStatus.Active OrElse CurrentDataRow Is Nothing)
        End Function

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If Me.userControlDataGrideaMobileNewLocations.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' Maps the grid's current index to its row in the wrapped control's DataView,
                    ' so the row follows the view's sort and filter. An index of -1 gives Nothing.
                    Return (Me.userControlDataGrideaMobileNewLocations.DataView(Me.userControlDataGrideaMobileNewLocations.DataGrid.CurrentRowIndex).Row)
                End If
            End Get
        End Property

    End Class

End Namespace
