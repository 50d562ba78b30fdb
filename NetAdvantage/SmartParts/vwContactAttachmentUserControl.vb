' A smart-part user control that lists contact attachment rows in an Infragistics grid, filtered
' by one integer intContactAttachmentID parameter, for either browsing or picking a row. The
' WorkWithMode and FillByRow setters are meant to run before vwContactAttachmentUserControl_Load,
' because that routine picks the double-click behaviour from the mode and reads the fill row to
' decide whether to fill at once. FillData parses the parameter from the text editor, fills the
' grid and hands the resulting DataSet to the controller's work item, whose concrete type depends
' on the mode. The refresh, fill-all, export, print and select commands act only while that work
' item is active; Select stores the current row and closes the hosting dialog.
Option Explicit On 

Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Globalization

Imports Infragistics.Win
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Microsoft.Practices.ObjectBuilder

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services

Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.Events
Imports Deklarit.Practices.CompositeUI.WinForms
Imports Deklarit.Practices.CompositeUI.WinForms.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports ZenlaRix.DeKlarit.XpandEntity

Imports NetAdvantage.Controllers
Imports ZenlaRix
Imports NetAdvantage.WorkItems
Imports NetAdvantage.Actions
Imports ZenlaRix.BusinessLogic
Namespace SmartParts
	
    <SmartPart()> _
    Public Class vwContactAttachmentUserControl
        Inherits UserControl

        Implements ISmartPartInfoProvider
        Implements IFilteredView

        ''' <summary>
        ''' InitializeComponent must run first, because it creates the grid user control and label
        ''' that the handler wiring and Localize use; the initial title and description are replaced
        ''' once WorkWithMode or FillByRow is set.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Instantiate smart part information
            smartPartInfo1 = New SmartPartInfo( _
                Resources.Providerfor & " " & StringResources.vwContactAttachmentDescription, _
                Resources.WorkWithTitle & " " & StringResources.vwContactAttachmentDescription)
            ' The provider holds a reference to smartPartInfo1, so later title changes made by
            ' SetSmartPartInfoInformation are what GetSmartPartInfo returns.
            infoProvider = New SmartPartInfoProvider
            infoProvider.Items.Add(smartPartInfo1)

            AddHandler userControlDataGridvwContactAttachment.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            'Add any initialization after the InitializeComponent() call.
            Localize()
        End Sub

        Private Sub Localize()

            label1intContactAttachmentID.Text = StringResources.vwContactAttachmentintContactAttachmentIDParameter
        End Sub

        ''' <summary>
        ''' Delegates to the provider, which answers only for the info object added in the
        ''' constructor.
        ''' </summary>
        Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

#Region "Private Members"

        ' Declare controller for MVC
        <CreateNew()> _
        Public Property Controller() As xContactAttachmentController
            Get
                ' CreateNew has ObjectBuilder create and inject a fresh controller; nearly every
                ' method here reads m_Controller.WorkItem, so they throw NullReferenceException if
                ' called before injection.
                Return m_Controller
            End Get
            Set(ByVal Value As xContactAttachmentController)
                m_Controller = Value
            End Set
        End Property

        ''' <summary>
        ''' OnBuiltUp runs after injection, so m_Controller is set here; the grid's selected rows
        ''' become available to the work item through ISelectedRowsProviderService.
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()

            Dim selectedRowsProviderService As New UltraGridSelectedRowsProviderService(Of vwContactAttachmentDataSet)(userControlDataGridvwContactAttachment.DataGrid)

            m_Controller.WorkItem.Services.Add( _
                GetType(ISelectedRowsProviderService), selectedRowsProviderService)
        End Sub

#Region "Variables"
        Private m_Controller As xContactAttachmentController
        Private m_WorkWithMode As WorkWithMode
        ''' <summary>
        ''' Set only by SelectHandler; SelectedRow returns Nothing until a row has been selected.
        ''' </summary>
        Private m_RowSelected As DataRow
        Private m_FillByMethod As String = ""
        ''' <summary>
        ''' Source of the intContactAttachmentID parameter; read in LoadDefault when the control
        ''' loads.
        ''' </summary>
        Private m_FillByRow As DataRow
        Private infoProvider As SmartPartInfoProvider
        ' Smart part information
        Private smartPartInfo1 As SmartPartInfo
#End Region

#Region " IFilteredView Implementation "
        ''' <summary>
        ''' Becomes True in LoadDefault when the fill row carries a non-null intContactAttachmentID,
        ''' and nothing in this class sets it back to False; it decides whether the grid fills
        ''' immediately on load.
        ''' </summary>
        Private parameterSeted As Boolean
        ''' <summary>
        ''' Recomputes the title at once, since Select and Work with modes use different title text.
        ''' </summary>
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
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
        Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

#End Region

#End Region

#Region "Common Methods"

        ''' <summary>
        ''' The description always mirrors the title, so ShowMessage's caption follows the current
        ''' mode.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectRow Then
                smartPartInfo1.Title = String.Format("{0} xContactAttachment ", Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} xContactAttachment ", Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

        ''' <summary>
        ''' LoadDefault must run before the fill check, because it sets both the editor value and
        ''' parameterSeted. In SelectRow mode a double-click anywhere on the grid selects the
        ''' current row; otherwise DoubleClickRow is wired to a handler with an empty body. The grid
        ''' is made read-only but keeps filtering, group-by and single-column sorting.
        ''' </summary>
        Private Sub vwContactAttachmentUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectRow Then
                AddHandler userControlDataGridvwContactAttachment.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridvwContactAttachment.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If
            userControlDataGridvwContactAttachment.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            userControlDataGridvwContactAttachment.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            userControlDataGridvwContactAttachment.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            userControlDataGridvwContactAttachment.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            userControlDataGridvwContactAttachment.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            userControlDataGridvwContactAttachment.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            LoadDefault()
            If parameterSeted Then
                ' The initial automatic fill is paged; FillAll is the way to load every row.
                userControlDataGridvwContactAttachment.DataGrid.FillByPage = True
                FillData()
            End If
        End Sub

        Private Sub LoadDefault()
            ' Default parameter value when no fill row supplies one.
            textintContactAttachmentID.Text = "0"
            If Not m_FillByRow Is Nothing Then
                Dim parameters As String = ""
                'Fill Parameters
                If m_FillByRow.Table.Columns.Contains("intContactAttachmentID") AndAlso Not m_FillByRow("intContactAttachmentID") Is System.DBNull.Value Then
                    ' The value is written with the column's own data type, and the editor and
                    ' label are hidden because the parameter is fixed by the caller.
                    FormHelperClass.SetValue(textintContactAttachmentID, m_FillByRow("intContactAttachmentID").ToString, m_FillByRow.Table.Columns("intContactAttachmentID").DataType)
                    parameterSeted = True
                    textintContactAttachmentID.Visible = False
                    label1intContactAttachmentID.Visible = False
                    ' Each parameter is added as ",value ", so Substring(1) drops the leading
                    ' comma: for an ID of 42 this builds ",42 " and the title ends with "42 ".
                    parameters = parameters & "," & m_FillByRow("intContactAttachmentID").ToString & " "
                End If

                If parameterSeted Then
                    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectRow Then
                        Me.Text = Resources.Select + "vwContactAttachment " + Resources.For + " " + parameters.Substring(1)
                    Else
                        Me.Text = Resources.Workwith + "vwContactAttachment " + Resources.For + " " + parameters.Substring(1)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Makes a double-click in select mode behave exactly like the Select command.
        ''' </summary>
        Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Me.SelectHandler(sender, e)
        End Sub

        ''' <summary>
        ''' Only Deklarit.Exception is caught and shown; anything else, such as a FormatException
        ''' from parsing a non-integer editor value, propagates to the caller. In SelectRow mode the
        ''' work item must be an xContactAttachmentSelectionListWorkItem, otherwise a
        ''' vwContactAttachmentWorkWithWorkItem, or the cast throws InvalidCastException.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                userControlDataGridvwContactAttachment.ParameterintContactAttachmentID = Integer.Parse(textintContactAttachmentID.Value.ToString, CultureInfo.CurrentCulture)

                userControlDataGridvwContactAttachment.Fill()
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectRow Then
                    CType(m_Controller.WorkItem, xContactAttachmentSelectionListWorkItem).DataSet = userControlDataGridvwContactAttachment.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, vwContactAttachmentWorkWithWorkItem).DataSet = userControlDataGridvwContactAttachment.DataView.Table.DataSet
                End If
            Catch exc As Deklarit.Exception
                ShowMessage(exc.Message)
            End Try
        End Sub

        Private Sub ShowMessage(ByVal msg As String)

            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Sub

        ''' <summary>
        ''' Selecting all text on entry means typed digits replace the old value rather than append
        ''' to it.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
            CType(sender, UltraNumericEditor).SelectAll()
        End Sub

        ''' <summary>
        ''' Builds a detached row (never added to its table) using the schema from
        ''' GetParameterDataTable and the same parse as FillData.
        ''' </summary>
        Private Function GetParameterRow() As DataRow
            Dim dt As DataTable = GetParameterDataTable()
            Dim row As DataRow = dt.NewRow
            row("intContactAttachmentID") = Integer.Parse(textintContactAttachmentID.Value.ToString, CultureInfo.CurrentCulture)
            Return row
        End Function

        ''' <summary>
        ''' Shared so callers can build a matching parameter schema without an instance; its single
        ''' Int32 column uses the same name as the fill row column.
        ''' </summary>
        Public Shared Function GetParameterDataTable() As DataTable
            Dim dt As New DataTable("Parameters")
            Dim column As DataColumn
            column = New DataColumn("intContactAttachmentID", GetType(System.Int32))
            dt.Columns.Add(column)
            Return dt
        End Function

        Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        End Sub
        Private Sub DefaultAction()

        End Sub
        ''' <summary>
        ''' Checks that the grid has rows before activating the first one, so an empty result leaves
        ''' nothing active.
        ''' </summary>
        Private Sub DataGrid_SetFocus()
            ' Activate the first row if exist
            If userControlDataGridvwContactAttachment.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwContactAttachment.DataGrid.Rows(0) Is Nothing Then
                userControlDataGridvwContactAttachment.DataGrid.Rows(0).Activate()
            End If
        End Sub
        ''' <summary>
        ''' Its signature fits a ComponentEventArgs event; it refills the grid with the current
        ''' parameter value and paging setting.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
            FillData()
        End Sub
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Paging is switched off so every row is loaded, and the Finally block restores
                ' the previous setting even if FillData throws.
                Dim oldFillByPage As Boolean = userControlDataGridvwContactAttachment.DataGrid.FillByPage
                userControlDataGridvwContactAttachment.DataGrid.FillByPage = False

                Try
                    FillData()
                Finally
                    userControlDataGridvwContactAttachment.DataGrid.FillByPage = oldFillByPage
                End Try
            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Unlike FillAll, this keeps whatever paging setting the grid currently has.
                FillData()
            End If
        End Sub

        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' The grid is exported as currently displayed, including filtering and grouping,
                ' and the file is then opened through its shell association.
                Using save As New SaveFileDialog
                save.DefaultExt = "xls"
                save.Filter = "Excel file (*.xls)|*.xls"
                If save.ShowDialog = DialogResult.OK Then
                    Using ep As New UltraGridExcelExporter()
                    ep.Export(userControlDataGridvwContactAttachment.DataGrid, save.FileName)
                    End Using
                    System.Diagnostics.Process.Start(save.FileName)
                End If
                End Using
            End If
        End Sub

        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
            ' The grid print document is attached on first use only; this setup runs even when the
            ' work item is inactive, and only showing the preview depends on the status.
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

        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
            ' Setting the parent form's DialogResult closes the modal host, and the caller then
            ' reads SelectedRow.
            If InValidState() Then
                m_RowSelected = CurrentDataRow
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentDataRow Is Nothing Then
            End If
        End Sub

        ''' <summary>
        ''' Both conditions are required: an inactive work item or no current row makes
        ''' SelectHandler do nothing, so the dialog stays open.
        ''' </summary>
        Private Function InValidState() As Boolean
            Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing)
        End Function

        ''' <summary>
        ''' CurrentRowIndex is used directly as a position in the grid's DataView; -1 means no
        ''' current row. For example, an index of 3 returns DataView(3).Row.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If userControlDataGridvwContactAttachment.DataGrid.CurrentRowIndex <> -1 Then
                    Return userControlDataGridvwContactAttachment.DataView(userControlDataGridvwContactAttachment.DataGrid.CurrentRowIndex).Row
                Else
                    Return Nothing
                End If
            End Get
        End Property

#End Region

#Region " ActionCompleted "

#End Region
    End Class
	
End Namespace
