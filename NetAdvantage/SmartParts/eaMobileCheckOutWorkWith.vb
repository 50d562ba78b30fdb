' A CompositeUI user control lists eaMobileCheckOut records in an UltraGrid and turns local
' commands (Insert, Update, Delete, View, Copy, Select, Refresh, export, print) into calls on its
' injected controller, passing the grid's current row. The host sets WorkWithMode, FillMethod and
' FillByRow before the control loads. Those values decide how the grid is filled, what the title
' says, and whether a double-click selects a row or opens it for update. FillData fills the grid
' and then hands the resulting DataSet to the controller's work item, whose concrete type must
' match the mode. Row activation keeps the controller's CurrentRow in step, and a broker event for
' updated records refills the grid.
Option Strict Off
Imports DeKlarit.Persistence
Imports DeKlarit.Win.Helper
Imports DeKlarit.UserOptions
Imports System.Windows.Forms
Imports ZenlaRixBusinessFramework
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports NetAdvantage.Controllers
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI

Namespace SmartParts

	<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
	Partial Public Class eaMobileCheckOutWorkWith
		Inherits System.Windows.Forms.UserControl
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

        '------------------------------

        ' 
        'Constructors

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer
            InitializeComponent()

            ' Title and description both start as the formatted work-with title. Later, the
            ' WorkWithMode and FillByRow setters overwrite them through
            ' SetSmartPartInfoInformation.
            smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(System.String.Format(Resources.WorkWithTitle, StringResources.eaMobileCheckOutDescription), System.String.Format(Resources.WorkWithTitle, StringResources.eaMobileCheckOutDescription))

            ' Create the InfoProvider object and add the smart part info to it.
            infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
            infoProvider.Items.Add(smartPartInfo1)


            ' The grid must already exist, so this subscription comes after InitializeComponent.
            ' From then on each activated row is pushed to the controller.
            AddHandler userControlDataGrideaMobileCheckOut.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        End Sub


        Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
            ' Delegates to the provider that holds smartPartInfo1, so the caller sees the title as
            ' it stands at the time of the call.
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

		''' <summary>
		''' CreateNew makes ObjectBuilder create a new controller and inject it here during
		''' build-up. Every fill and command handler dereferences m_Controller, so it must be set
		''' before any of them runs.
		''' </summary>
		<CreateNew()> Public Property Controller() As eaMobileCheckOutWorkWithController
			Get
				Return m_Controller
			End Get
			Set(ByVal Value As eaMobileCheckOutWorkWithController)
				m_Controller = Value
			End Set
		End Property

		''' <summary>
		''' OnBuiltUp runs after injection, when m_Controller is available. It registers a service
		''' over the grid under the ISelectedRowsProviderService key, so other parts of the same
		''' work item can read the grid's selected rows.
		''' </summary>
		<Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub AddSelectedRowProviderService()
			Dim svc As New UltraGridSelectedRowsProviderService(Of ZenlaRix.eaMobileCheckOutDataSet)(Me.userControlDataGrideaMobileCheckOut.DataGrid)
			m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), svc)
		End Sub

		Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

#Region " Variables "
		Private m_Controller As NetAdvantage.Controllers.eaMobileCheckOutWorkWithController
		Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
		Private m_RowSelected As DataRow
		''' <summary>
		''' Only "FillByContactID" is recognised by FillData. This empty default, or any other
		''' value, falls through to the plain "Fill".
		''' </summary>
		Private m_FillByMethod As String = ""
		''' <summary>
		''' The parent row that supplies the filter key. It must be set when FillMethod is
		''' "FillByContactID", because GetValueFromRow dereferences it without a check.
		''' </summary>
		Private m_FillByRow As DataRow
#End Region

#Region "Data Properties"

		''' <summary>
		''' Set this before the control loads: the load handler reads it to choose the double-click
		''' behaviour, and FillData reads it to choose the work item type.
		''' </summary>
		Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
			Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
				m_WorkWithMode = Value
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
				SetSmartPartInfoInformation()
			End Set
		End Property


		''' <summary>
		''' Holds a row only after SelectHandler has accepted one; before that it is Nothing.
		''' </summary>
		Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
			Get
				SelectedRow = m_RowSelected
			End Get
		End Property

		''' <summary>
		''' Selection mode gives "{Select} eaMobileCheckOut " and every other mode gives the
		''' Workwith form. The description is copied from the title so that ShowMessage boxes use
		''' the same caption.
		''' </summary>
		Private Sub SetSmartPartInfoInformation()
			If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
				Me.smartPartInfo1.Title = String.Format("{0} eaMobileCheckOut ", Resources.Select)
			Else
				Me.smartPartInfo1.Title = String.Format("{0} eaMobileCheckOut ", Resources.Workwith)
			End If
			Me.smartPartInfo1.Description = smartPartInfo1.Title
		End Sub
#End Region

#Region " Form Load "

        ''' <summary>
        ''' In Selection mode, a plain DoubleClick selects the current row and closes the host form.
        ''' Other modes use DoubleClickRow, which runs the update action. The grid is made read-only
        ''' for delete, edit and add, so every change goes through the controller, while filtering
        ''' and single-column sorting stay available.
        ''' </summary>
        Private Sub eaMobileCheckOutWorkWith_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                AddHandler Me.userControlDataGrideaMobileCheckOut.DataGrid.DoubleClick, AddressOf Me.Select_Click
            Else
                AddHandler Me.userControlDataGrideaMobileCheckOut.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
            End If

            Me.userControlDataGrideaMobileCheckOut.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            Me.userControlDataGrideaMobileCheckOut.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            Me.userControlDataGrideaMobileCheckOut.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            Me.userControlDataGrideaMobileCheckOut.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Me.userControlDataGrideaMobileCheckOut.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            FillData()
        End Sub

        Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            SelectHandler(sender, e)
        End Sub


#End Region

#Region " Methods "

		''' <summary>
		''' The fill method name is handed to the grid control as a string before Fill runs. Only
		''' Deklarit.Exception is caught and shown; any other exception propagates. In Selection
		''' mode the work item must be an eaMobileCheckOutSelectionListWorkItem, otherwise an
		''' eaMobileCheckOutWorkWithWorkItem; a mismatch raises InvalidCastException.
		''' </summary>
		Public Overridable Sub FillData()
            Try
                Select Case m_FillByMethod
                    Case "FillByContactID"
                        Me.FillFillByContactID()
                    Case Else
                        Me.userControlDataGrideaMobileCheckOut.FillMethod = "Fill"
                End Select
                Me.userControlDataGrideaMobileCheckOut.Fill()
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                    CType(m_Controller.WorkItem, NetAdvantage.WorkItems.eaMobileCheckOutSelectionListWorkItem).DataSet = Me.userControlDataGrideaMobileCheckOut.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, NetAdvantage.WorkItems.eaMobileCheckOutWorkWithWorkItem).DataSet = Me.userControlDataGrideaMobileCheckOut.DataView.Table.DataSet
                End If
            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)
            End Try
        End Sub


        ''' <summary>
        ''' Example: ContactID 42 builds filterText ",42 ", and Substring(1) yields "42 " for the
        ''' title. The form text is replaced only when the helper returns an empty description for
        ''' the parent row.
        ''' </summary>
        Private Sub FillFillByContactID()
            Dim filterText As String = ""
            Me.userControlDataGrideaMobileCheckOut.FillMethod = "FillByContactID"
            ' CLng throws InvalidCastException when the parent column holds DBNull.
            Me.userControlDataGrideaMobileCheckOut.FillByContactIDContactID = CLng(GetValueFromRow("ContactID", "ContactID"))
            ' Each key part is written with a leading comma, and Substring(1) strips the first
            ' one, so several parts would read "a ,b ".
            filterText += "," & Me.userControlDataGrideaMobileCheckOut.FillByContactIDContactID.ToString & " "

            If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                    Me.Text = Resources.Select & "eaMobileCheckOut " & Resources.For & " " & filterText.Substring(1)
                Else
                    Me.Text = Resources.Workwith & "eaMobileCheckOut " & Resources.For & " " & filterText.Substring(1)
                End If
            End If
        End Sub

        ''' <summary>
        ''' The supertype column name is tried first, then the field name; here both are
        ''' "ContactID". If the row has neither column, the DataRow indexer throws
        ''' ArgumentException.
        ''' </summary>
        Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
            If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
                GetValueFromRow = m_FillByRow(fieldSuperTypeName)
            Else
                GetValueFromRow = m_FillByRow(fieldName)
            End If
        End Function

		Private Sub ShowMessage(ByVal msg As String)
			MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Sub

#End Region

#Region " Data DoubleClickRow "

		Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
			' Double-clicks that arrive while the grid is still loading are ignored. An action
			' also needs both an active row and an active cell.
			If Me.userControlDataGrideaMobileCheckOut.DataGrid.GridLoading Then
				Exit Sub
			ElseIf Not Me.userControlDataGrideaMobileCheckOut.DataGrid.ActiveRow Is Nothing AndAlso Not Me.userControlDataGrideaMobileCheckOut.DataGrid.ActiveCell Is Nothing Then
				DefaultAction()
			End If
			Return
		End Sub


		''' <summary>
		''' Does the same work as the Update command, without the command plumbing.
		''' </summary>
		Private Sub DefaultAction()
			If InValidState() Then
				m_Controller.Update(CurrentDataRow)
			Else
				Return
			End If
		End Sub
#End Region

#Region " Data SetFocus "
		Private Sub DataGrid_SetFocus()
			' Activates the first row when the grid has any rows, which also fires
			' DataGrid_AfterRowActivate.
			If Me.userControlDataGrideaMobileCheckOut.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGrideaMobileCheckOut.DataGrid.Rows(0) Is Nothing Then
				Me.userControlDataGrideaMobileCheckOut.DataGrid.Rows(0).Activate()
			End If

		End Sub
#End Region

#Region " Event Handlers "


		''' <summary>
		''' The broker delivers this on the UI thread whenever any eaMobileCheckOut is updated, so
		''' edits made elsewhere show up here. Unlike the Refresh command, it does not check the
		''' work item status.
		''' </summary>
		<Microsoft.Practices.CompositeUI.EventBroker.EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaMobileCheckOut", Thread:=Microsoft.Practices.CompositeUI.EventBroker.ThreadOption.UserInterface)> Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
			FillData()
		End Sub

		''' <summary>
		''' Paging is switched off for this one fill so that every row loads. Finally restores the
		''' previous setting even if FillData throws.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
			If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
				Dim oldFillByPage As Boolean = Me.userControlDataGrideaMobileCheckOut.DataGrid.FillByPage
				Me.userControlDataGrideaMobileCheckOut.DataGrid.FillByPage = False
				Try
					FillData()
				Finally
					Me.userControlDataGrideaMobileCheckOut.DataGrid.FillByPage = oldFillByPage
				End Try
			End If
		End Sub

		<Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
			If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
				FillData()
			End If
		End Sub

		''' <summary>
		''' Insert needs no current row. It passes the parent row, which is Nothing when no
		''' FillByRow was given.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("Insert")> Public Sub InsertHandler(ByVal sender As Object, ByVal e As EventArgs)
			If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
				m_Controller.Insert(m_FillByRow)
			End If
		End Sub

		<Deklarit.Practices.CompositeUI.LocalCommandHandler("Update")> Public Sub UpdateHandler(ByVal sender As Object, ByVal e As EventArgs)
			If InValidState() Then
				m_Controller.Update(CurrentDataRow)
			End If
		End Sub


        <Deklarit.Practices.CompositeUI.LocalCommandHandler("Delete")> Public Sub DeleteHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.Delete(CurrentDataRow)
            End If
        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("View")> Public Sub View(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.View(CurrentDataRow)
            End If
        End Sub

		<Deklarit.Practices.CompositeUI.LocalCommandHandler("Copy")> Public Sub CopyHandler(ByVal sender As Object, ByVal e As EventArgs)
			If InValidState() Then
				m_Controller.Copy(CurrentDataRow)
			End If
		End Sub

		''' <summary>
		''' Exports the grid as currently displayed, then opens the saved file with the application
		''' the shell associates with it. The dialog is disposed when the Using block ends.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                Using theSaveFileDialog As New System.Windows.Forms.SaveFileDialog
                theSaveFileDialog.DefaultExt = "xls"
                theSaveFileDialog.Filter = "Excel file (*.xls)|*.xls"
                If theSaveFileDialog.ShowDialog = DialogResult.OK Then
                    Dim exporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                    exporter.Export(Me.userControlDataGrideaMobileCheckOut.DataGrid, theSaveFileDialog.FileName)
                    Process.Start(theSaveFileDialog.FileName)
                End If
                End Using
            End If

		End Sub

		<Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
			' The print document is attached the first time Print runs, even while the work item
			' is inactive. The preview itself is shown only when the work item is active.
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

		''' <summary>
		''' The control must be hosted in a form, because ParentForm is dereferenced without a
		''' check.
		''' </summary>
		<Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
			If InValidState() Then
				m_RowSelected = CurrentDataRow
				' Setting DialogResult closes the hosting modal form. Callers then read SelectedRow.
				Me.ParentForm.DialogResult = DialogResult.OK
			End If
		End Sub

		''' <summary>
		''' Keeps the controller's CurrentRow equal to the grid's current row. When no row is
		''' current, the last value is left in place.
		''' </summary>
		Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)

			If Not CurrentDataRow Is Nothing Then
				m_Controller.CurrentRow = CurrentDataRow
			End If
		End Sub

		''' <summary>
		''' True only when the work item is active and a current row exists. The row-based commands
		''' and DefaultAction all test it first.
		''' </summary>
		Private Function InValidState() As Boolean
			InValidState = m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
		End Function

#End Region

		''' <summary>
		''' An index of -1 means no current row. Any other index is used as a position in the
		''' control's DataView to reach the underlying DataRow.
		''' </summary>
		Private ReadOnly Property CurrentDataRow() As DataRow
			Get
				If Me.userControlDataGrideaMobileCheckOut.DataGrid.CurrentRowIndex = -1 Then
					Return Nothing
				Else
                    Return Me.userControlDataGrideaMobileCheckOut.DataView.Item(Me.userControlDataGrideaMobileCheckOut.DataGrid.CurrentRowIndex).Row
				End If
			End Get
        End Property

	End Class
End Namespace
