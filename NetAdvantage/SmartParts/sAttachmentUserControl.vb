Option Explicit On
Option Strict On
Imports System
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DeKlarit.Win.Helper
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports NetAdvantage.WorkItems
Imports Deklarit.Practices.CompositeUI.Services
Imports NetAdvantage.Controllers
Imports Infragistics.Win.Printing
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Namespace SmartParts
    <SmartPart()> _
    Partial Public Class sAttachmentUserControl
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfoProvider, IFilteredView

        Public Sub New()
            MyBase.New()
            m_FillByMethod = ""
            'This call is required by the Windows Form Designer.
            InitializeComponent()


            ' This title is provisional: it is replaced by SetSmartPartInfoInformation once
            ' WorkWithMode or FillByRow is set.
            smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.sAttachmentDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.sAttachmentDescription)
            infoProvider = New SmartPartInfoProvider()
            infoProvider.Items.Add(smartPartInfo1)

            ' The grid exists only after InitializeComponent, so this handler can be attached only
            ' from here on.
            AddHandler userControlDataGridsAttachment.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Localize()

            ' Add any initialization after the InitializeComponent() call.
        End Sub
        Private Sub Localize()

        End Sub

#Region " Variables Privadas del Formulario "

        Private smartPartInfo1 As SmartPartInfo

        Private m_WorkWithMode As WorkWithMode
        Private m_RowSelected As Data.DataRow
        Private m_FillByMethod As String
        Private m_FillByRow As Data.DataRow
        Private infoProvider As SmartPartInfoProvider
        Private m_Controller As xContactAttachmentController


#End Region

#Region " Metodos de la Interfaz ISmartPartInfoProvider "
        ''' <summary>
        ''' We implement this class to provide a Title for our Form at runtime
        ''' </summary>
        ''' <param name="smartPartInfoType"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
            ' The provider holds smartPartInfo1 itself, so later title changes show up in what is
            ' returned here.
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

#End Region

#Region " Propiedades Publicas del Formulario "
        ''' <summary>
        ''' This Property is for setting the controller. It is very important that this property is filled in the ADD NEW Item or MODIFY Item. If we do not pass the controller the selection mechanism will not work.
        ''' The END RESULT of SELECT of an item is to close the form that called this instance. As the controller has the reference to the form that called this form instance
        ''' in the 'ParentForm' property.
        ''' </summary>
        ''' <value>This should be a valid Controller. It should not be NOTHING. If the controller is NOTHING the Module will behave in unexpected ways</value>
        ''' <returns></returns>
        ''' <remarks>It is very important that this property is filled in the ADD NEW Item or MODIFY Item. If we do not pass the controller the selection mechanism will not work.
        ''' The END RESULT of SELECT of an item is to close the form that called this instance. As the controller has the reference to the form that called this form instance
        ''' in the 'ParentForm' property.</remarks>
        <CreateNew()> Public Property Controller() As xContactAttachmentController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As xContactAttachmentController)
                m_Controller = Value
            End Set
        End Property

#End Region

#Region " Metodos Privados del Formulario "

        ''' <summary>
        ''' This method will be called automatically by the builder due to the attribute OnBuiltUp. It adds the selected rows provider service to the WorkItem services.
        ''' </summary>
        ''' <remarks></remarks>
        <OnBuiltUp()> Public Sub AddSelectedRowProviderService()
            ' OnBuiltUp runs after the builder has injected the CreateNew Controller, so
            ' m_Controller is set by this point. The service exposes the rows selected in this
            ' grid to every control in the WorkItem.
            Dim serviceSelectedRowsFromGrid As New UltraGridSelectedRowsProviderService(Of ZenlaRix.sAttachmentDataSet)(Me.userControlDataGridsAttachment.DataGrid)
            'Add the services to the workitem so that it can be provided to any control inside this form
            Me.m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), serviceSelectedRowsFromGrid)
        End Sub

        ''' <summary>
        ''' Set this before the control loads. Load reads the mode once to choose the double-click
        ''' handler, so changing it later only changes the title.
        ''' </summary>
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' The stored row does not appear in the title. Setting it only recomputes the title from
        ''' the current mode.
        ''' </summary>
        Public WriteOnly Property FillByRow() As Data.DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As Data.DataRow)
                m_FillByRow = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        Public ReadOnly Property SelectedRow() As Data.DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

        Private Sub SetSmartPartInfoInformation()
            ' Only Selection gets the "Select" title. Every other mode gets the "Work with" title.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                smartPartInfo1.Title = String.Format("{0} xContactAttachment ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} xContactAttachment ", Deklarit.Resources.Resources.Workwith)
            End If
            ' ShowMessage uses Description as the message box caption, so captions follow the mode
            ' too.
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

        Private Sub sAttachmentUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' In Selection mode a double click anywhere on the grid selects the current row and
            ' closes the parent form.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                AddHandler userControlDataGridsAttachment.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridsAttachment.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If

            ' The grid is read-only for edits and deletes. Filtering, group-by and single-column
            ' sorting are left to the user.
            userControlDataGridsAttachment.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            userControlDataGridsAttachment.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            userControlDataGridsAttachment.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            userControlDataGridsAttachment.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            userControlDataGridsAttachment.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            userControlDataGridsAttachment.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

            LoadDefault()

            'FillByPage = True: The Grid will retreive only part of the rows and at last the Fill() will be called to retreive the rest of the rows.
            'Using this way of filling procedures will save a lot of time because the SQL server sometimes computes the last rows last. So if you ask for rows from 1 to 50
            'you will not wait that much as waiting for rows from 600 to 650 for example.
            userControlDataGridsAttachment.DataGrid.FillByPage = True
            ' FillByPage is set first, so this first load fetches rows page by page.
            FillData()
        End Sub
        Private Sub LoadDefault()

        End Sub

        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub
#End Region

#Region " Metodos Publicos del Formulario "

        ''' <summary>
        ''' Fill the Data Set to Return to parent
        ''' </summary>
        ''' <remarks></remarks>
        Public Overridable Sub FillData()
            Try

                ' The controller's WorkItem must be an xContactAttachmentSelectionListWorkItem in
                ' Selection mode and an sAttachmentWorkWithWorkItem otherwise. A mismatch throws
                ' InvalidCastException, which this Catch does not handle.
                userControlDataGridsAttachment.Fill()
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                    CType(m_Controller.WorkItem, xContactAttachmentSelectionListWorkItem).DataSet = userControlDataGridsAttachment.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, sAttachmentWorkWithWorkItem).DataSet = userControlDataGridsAttachment.DataView.Table.DataSet
                End If

            Catch ex As Deklarit.Exception
                ' Only Deklarit exceptions are shown to the user; any other exception propagates
                ' to the caller.
                ShowMessage(ex.Message)
            End Try
        End Sub

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region

#Region " Metodos de los Campos "


        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim numeric As UltraWinEditors.UltraNumericEditor = CType(sender, UltraWinEditors.UltraNumericEditor)
            numeric.SelectAll()
        End Sub

#End Region

#Region " Procedimientos de Retorno de Parametros y Seleccion de Fila "

        Private Function GetParameterRow() As DataRow
            'This row should return the parameters to get the new row
            'if you are inheriting the DataGrid Class this method should have been over ridden in the descendant class.
            Return Nothing
        End Function

        Public Shared Function GetParameterDataTable() As DataTable
            'This row should return the parameters to get the new row, used for the first row that has to be initialized but cannot be empty
            'if you are inheriting the DataGrid Class this method should have been over ridden in the descendant class.
            Return Nothing
        End Function

        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        End Sub
        Private Sub DefaultAction()

        End Sub

#End Region

#Region " Refresco del Grid "

        Private Sub DataGrid_SetFocus()
            ' Activating row 0 requires at least one row; with an empty grid nothing is activated.
            If userControlDataGridsAttachment.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridsAttachment.DataGrid.Rows(0) Is Nothing Then
                userControlDataGridsAttachment.DataGrid.Rows(0).Activate()
            End If
        End Sub

        Public Sub RefreshGrid(ByVal sender As System.Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
            FillData()
        End Sub
#End Region


#Region " Fill All Event "
        ''' <summary>
        ''' Our grid supports Fill By Page option. In some cases we want all the rows to be filled instantly. So this event has been added
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'Check that the procedure is being called in a valid state
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Paging is switched off only for this one fill, so every row is loaded, and then
                ' the previous setting is restored.
                Dim oldFillByPage As Boolean = userControlDataGridsAttachment.DataGrid.FillByPage
                userControlDataGridsAttachment.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    userControlDataGridsAttachment.DataGrid.FillByPage = oldFillByPage
                End Try
            End If
        End Sub
#End Region

#Region " Refresh Event "
        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'Check that the procedure is being called in a valid state
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub
#End Region


#Region " ExportExcel Event "
        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'Check that the procedure is being called in a valid state
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Nothing is written if the user cancels the dialog.
                Using saveDialog As New SaveFileDialog
                saveDialog.DefaultExt = "xls"
                saveDialog.Filter = "Excel file (*.xls)|*.xls"
                If (saveDialog.ShowDialog = DialogResult.OK) Then
                    Using exportexcel As New UltraGridExcelExporter
                    exportexcel.Export(userControlDataGridsAttachment.DataGrid, saveDialog.FileName)
                    End Using
                    ' Opens the exported file with whatever application the shell associates with
                    ' .xls files.
                    System.Diagnostics.Process.Start(saveDialog.FileName)
                End If
                End Using
            End If
        End Sub
#End Region

#Region " Print Event "
        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The preview dialog is tied to the grid's print document on the first Print command
            ' and reused afterwards. This setup runs even when the WorkItem is not Active.
            If IsNothing(ultraPrintPreviewDialog1.Document) Then
                ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If
            'Check that the procedure is being called in a valid state
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ultraPrintPreviewDialog1.ShowDialog(Me)
            End If
        End Sub
#End Region


#Region " Select & Exit "
        'A Local Command Handler is used to announce the framework when this module is ready to answer a selection
        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
            'Check that command is only executed when the workitem is in Active State
            If InValidState() Then
                ' Callers read SelectedRow after the parent form closes.
                m_RowSelected = Me.CurrentDataRow

                ' This requires the control to sit on a form. Setting DialogResult closes a form
                ' shown with ShowDialog, which ends the selection.
                Me.ParentForm.DialogResult = DialogResult.OK

            End If

        End Sub

#End Region
        Private Sub DataGrid_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs)

            If Me.CurrentDataRow Is Nothing Then
            Else
            End If
        End Sub
        Private Function InValidState() As Boolean
            Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
        End Function
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' CurrentRowIndex is -1 when the grid has no current row.
                If userControlDataGridsAttachment.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' The grid's CurrentRowIndex is used as a position into the DataView.
                    Return userControlDataGridsAttachment.DataView(userControlDataGridsAttachment.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

    End Class

End Namespace
