' Shows an audit report, filtered by one asset-number parameter, in a read-only grid. It also
' hosts commands that refresh the grid, fetch every row, export to Excel, print, and pick a row.
' The host passes in WorkWithMode and FillByRow through IFilteredView. The load routine then reads
' them to wire double-click handling and lock the grid. When the row carries strAssetNo, it also
' hides the parameter editor and fills the grid at once. FillData passes the text box value to the
' grid control, fills it, and hands the resulting DataSet to the controller's work item, which is
' cast to vwReportAuditByAssetWorkWithWorkItem. Most command handlers act only while that work
' item is Active, and selecting stores the current row for SelectedRow and closes the parent
' dialog with OK.
Option Strict On
Option Explicit On 

Imports System.ComponentModel

Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.WinForms
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.Services

Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports System.IO
Imports ZenlaRix
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Namespace SmartParts
<SmartPart()> _
  Partial Public Class vwReportAuditByAssetUserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

#Region " Declarations "

    ''' <summary>
    ''' Builds the designer controls, then creates the smart part info and registers it with the
    ''' provider. It hooks row activation and finally localizes the parameter label.
    ''' </summary>
    Public Sub New()
      Me.components = Nothing
      Me.m_FillByMethod = ""

      InitializeComponent()

      ' The title starts as the ProviderFor resource plus the report description.
      ' SetSmartPartInfoInformation replaces both Title and Description whenever WorkWithMode or
      ' FillByRow is assigned.
      Me.smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor _
        & " " & StringResources.vwReportAuditByAssetDescription, Deklarit.Resources.Resources.WorkWithTitle _
        & " " & StringResources.vwReportAuditByAssetDescription)

      ' GetSmartPartInfo delegates to this provider, so the single item added here is what callers
      ' receive for a matching info type.
      Me.infoProvider = New SmartPartInfoProvider
      Me.infoProvider.Items.Add(Me.smartPartInfo1)

      AddHandler Me.userControlDataGridvwReportAuditByAsset.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

      Localize()

    End Sub


    ''' <summary>
    ''' Only the asset-number label takes a localized text; every other caption comes from resources
    ''' elsewhere in this class.
    ''' </summary>
    Private Sub Localize()
      Me.label1strAssetNo.Text = StringResources.vwReportAuditByAssetstrAssetNoParameter
    End Sub

#Region " ISmartPartInfoProvider "
    ''' <summary>
    ''' Delegates to infoProvider, which holds only smartPartInfo1, so requests for other info types
    ''' depend on that provider's lookup.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
      Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    ' Reference to the Controller
    Protected m_Controller As NetAdvantage.Controllers.vwReportAuditByAssetController
    ' Workmode of current usercontrol, "Select", "Workwith" or "ProviderFor"
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ' Variable of storing selected rows from grid
    Private m_RowSelected As DataRow
    ' Store method name to be used in Fill method
    Private m_FillByMethod As String

    ' Contain information about the selected row
    Private m_FillByRow As DataRow

    ' variable that allows to get information about the current smart part
    Private infoProvider As SmartPartInfoProvider
#End Region

#Region " Properties "
    '' Controller of the current Smart Part
    <CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.vwReportAuditByAssetController
      Get
        Return Me.m_Controller
      End Get
      Set(ByVal Value As NetAdvantage.Controllers.vwReportAuditByAssetController)
        Me.m_Controller = Value
      End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' Becomes True only inside LoadDefault, when FillByRow supplies a non-null strAssetNo. Without
    ''' it, the load routine leaves the grid empty until a command such as Refresh or FillAll runs.
    ''' </summary>
    Private parameterSeted As Boolean

#Region " Instalation of development tasks "
    '  Do NOT delete this section !!!
    '
    ' Install the distribution services for this Smart Part
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
      ' Publishes the grid's selected rows to the work item as ISelectedRowsProviderService. It
      ' runs after build-up, so it relies on the injected Controller already being set.
      Dim providerService As New UltraGridSelectedRowsProviderService(Of vwReportAuditByAssetDataSet)(Me.userControlDataGridvwReportAuditByAsset.DataGrid)
      m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), providerService)
    End Sub
#End Region

    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode _
      Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
      Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)

        ' Changing the mode immediately rewrites the title, so the Select or Workwith prefix
        ' always matches the latest mode.
        m_WorkWithMode = Value
        SetSmartPartInfoInformation()
      End Set
    End Property

    Public WriteOnly Property FillMethod() As String _
      Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
      Set(ByVal Value As String)
        m_FillByMethod = Value
      End Set
    End Property

    Public WriteOnly Property FillByRow() As DataRow _
      Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
      Set(ByVal Value As DataRow)
        ' LoadDefault reads this row when the control loads, so it has effect only if it is
        ' assigned before then.
        m_FillByRow = Value
        SetSmartPartInfoInformation()
      End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow _
      Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
      Get
        ' Stays Nothing until SelectHandler succeeds with an active work item and a current row.
        Return m_RowSelected
      End Get
    End Property

    ''' <summary>
    ''' Select mode gives the "Select vwReportAuditByAsset " title, and every other mode gives the
    ''' Workwith one. Description copies the title, and ShowMessage later uses it as the message box
    ''' caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
      ' If WorkWithMode is select, display next title
      If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then

        smartPartInfo1.Title = String.Format("{0} vwReportAuditByAsset ", Deklarit.Resources.Resources.Select)

        ' otherwise, show this title.
      Else

        smartPartInfo1.Title = String.Format("{0} vwReportAuditByAsset ", Deklarit.Resources.Resources.Workwith)

      End If
      smartPartInfo1.Description = smartPartInfo1.Title

    End Sub

    Private Sub vwReportAuditByAssetUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
      ' In Select mode a double click anywhere on the grid chooses the current row. In other modes
      ' row double clicks go to DataGrid_DoubleClickRow, whose body is empty.
      If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
        AddHandler Me.userControlDataGridvwReportAuditByAsset.DataGrid.DoubleClick, AddressOf Select_Click
      Else
        AddHandler Me.userControlDataGridvwReportAuditByAsset.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
      End If


      ' The grid is made view-only: rows cannot be deleted, edited or added. Row filtering,
      ' Outlook-style grouping and single-column header sorting stay available.
      Me.userControlDataGridvwReportAuditByAsset.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
      Me.userControlDataGridvwReportAuditByAsset.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
      Me.userControlDataGridvwReportAuditByAsset.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
      Me.userControlDataGridvwReportAuditByAsset.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

      Me.userControlDataGridvwReportAuditByAsset.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy

      Me.userControlDataGridvwReportAuditByAsset.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle


      ' LoadDefault has to run before the check below, because it is the only place that sets
      ' parameterSeted.
      LoadDefault()

      If parameterSeted Then
        ' The automatic initial fill is paged. FillAll switches paging off only for the duration
        ' of its own fill.
        Me.userControlDataGridvwReportAuditByAsset.DataGrid.FillByPage = True
        FillData()
      End If

    End Sub

    ''' <summary>
    ''' Resets the asset-number box, then copies strAssetNo from FillByRow when that column exists
    ''' and holds a value. It hides the editor and its label so the fixed parameter cannot be
    ''' changed, and builds the window caption.
    ''' </summary>
    Private Sub LoadDefault()


      'THIS CODE IS THE EXPAND OF THE FORM, is not generic
      Me.textstrAssetNo.Text = ""
      If Not m_FillByRow Is Nothing Then

        Dim strValue As String = ""


        If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso Not m_FillByRow("strAssetNo") Is DBNull.Value Then
          FormHelperClass.SetValue(Me.textstrAssetNo, m_FillByRow("strAssetNo").ToString, m_FillByRow.Table.Columns("strAssetNo").DataType)
          Me.parameterSeted = True 'we need a parameter to display data

          ' Make the control invisible do to the user
          Me.textstrAssetNo.Visible = False
          Me.label1strAssetNo.Visible = False
          ' strValue gains a leading comma that Substring(1) drops later. For example, strAssetNo
          ' "A100" gives ",A100 " and then "A100 " in the caption.
          strValue += "," + m_FillByRow("strAssetNo").ToString + " "
        End If



        ' The resource prefix is joined to "vwReportAuditByAsset " with no separating space, then
        ' the For resource and the asset value follow.
        If Me.parameterSeted Then
          If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.Text = Deklarit.Resources.Resources.Select + "vwReportAuditByAsset " + Deklarit.Resources.Resources.For + " " + strValue.Substring(1)
          Else
            Me.Text = Deklarit.Resources.Resources.Workwith + "vwReportAuditByAsset " + Deklarit.Resources.Resources.For + " " + strValue.Substring(1)
          End If
        End If
      End If
      'THIS CODE IS THE EXPAND OF THE FORM

    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      SelectHandler(sender, e)
    End Sub

#Region " Fill "

#Region " FillData "
    ' All the data is obtained through this method from the DATAGRID 
    Overridable Public Sub FillData()

      Try

        ' The text box is the only parameter source. It is empty unless LoadDefault copied a value
        ' or the user typed one.
        Me.userControlDataGridvwReportAuditByAsset.ParameterstrAssetNo = Me.textstrAssetNo.Text
        Me.userControlDataGridvwReportAuditByAsset.Fill()

        ' The cast requires the controller's work item to be a
        ' vwReportAuditByAssetWorkWithWorkItem. Only Deklarit.Exception is caught and shown, so an
        ' InvalidCastException or any other exception propagates to the caller.
        CType(Me.m_Controller.WorkItem, WorkItems.vwReportAuditByAssetWorkWithWorkItem).DataSet = Me.userControlDataGridvwReportAuditByAsset.DataView.Table.DataSet
      Catch ex As Deklarit.Exception
        ShowMessage(ex.Message)
      End Try

    End Sub
#End Region

#Region " ShowMessage "
    ''' <summary>
    ''' Shows an informational OK box titled with the smart part description, which reflects the
    ''' current mode.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
      MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#End Region

#Region " numericEditor_Enter "

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
      ' The cast assumes the event comes from an UltraNumericEditor. Selecting all lets the first
      ' keystroke replace the existing number.
      Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
      numericEditor.SelectAll()
    End Sub

#End Region

#Region " GetParameterRow "

    ' CODIGO GENERADO PARA POBLAR LOS PARAMETROS PARA CLASE ESTATICA
    Private Function GetParameterRow() As DataRow
      ' NewRow only creates a row with the table's schema and does not add it to the table. The
      ' caller receives a detached row holding the current asset number.
      Dim rowParameters As DataRow
      Dim tbParameters As DataTable = GetParameterDataTable()
      rowParameters = tbParameters.NewRow()
      rowParameters("strAssetNo") = Me.textstrAssetNo.Text
      Return rowParameters
    End Function
#End Region

#Region " GetParameterDataTable"
    ''' <summary>
    ''' Creates a fresh "Parameters" table on every call, with one String column named strAssetNo.
    ''' Being Shared, it can describe the parameters without an instance.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable

      'Create table
      Dim tbParameters As New DataTable("Parameters")

      ' CODIGO GENERADO PARA DECLARACION DE PARAMETROS DE FUNCIONES Y PROCEDIMIENTOS

      Dim columnstrAssetNo As New DataColumn("strAssetNo", GetType(System.String))
      tbParameters.Columns.Add(columnstrAssetNo)


      Return tbParameters
    End Function
#End Region

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

#Region " DefaultAction "
    'Action that is called when the form receives the focus, 
    Private Sub DefaultAction()
    End Sub
#End Region

#Region " DataGrid_SetFocus "
    'Set the focus in the grid after open the form
    Private Sub DataGrid_SetFocus()
      ' Activates the first row only when the grid has rows, which also raises AfterRowActivate.
      If (Me.userControlDataGridvwReportAuditByAsset.DataGrid.Rows.Count > 0) AndAlso Not Me.userControlDataGridvwReportAuditByAsset.DataGrid.Rows(0) Is Nothing Then
        Me.userControlDataGridvwReportAuditByAsset.DataGrid.Rows(0).Activate()
      End If
    End Sub
#End Region

#Region " RefreshGrid "
    ''' <summary>
    ''' Unlike the Refresh command, this refills without checking that the work item is Active.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
      ' The entity can be updated when control receives the focus. 
      FillData()
    End Sub
#End Region

#Region " FillAll "
    ' Esta en el smart part de workwith
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Overloads Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)

      ' Saves the paging flag, disables it so FillData loads every row, and restores it in
      ' Finally. Paging therefore returns even if FillData throws something other than
      ' Deklarit.Exception.
      If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
        Dim bPaged As Boolean = Me.userControlDataGridvwReportAuditByAsset.DataGrid.FillByPage
        Me.userControlDataGridvwReportAuditByAsset.DataGrid.FillByPage = False

        Try
          FillData()
        Finally
          Me.userControlDataGridvwReportAuditByAsset.DataGrid.FillByPage = bPaged
        End Try

      End If
    End Sub
#End Region

#Region " Refresh "

    ' Esta en el smart part de workwith
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)

      ' Refills with the current parameter only while the work item is Active. Otherwise the
      ' command is ignored.
      If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then

        ' Refresca el grid
        FillData()
      End If
    End Sub
#End Region

#Region " ExportExcel "
    ' Esta en el smart part de workwith
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)

      ' Asks for an .xls path and exports the grid as currently shown. It then opens the file with
      ' the program the shell associates with that extension. Cancelling the dialog does nothing.
      If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
        'Exporta Excel
        Using saveDialog As New SaveFileDialog
        saveDialog.DefaultExt = "xls"
        saveDialog.Filter = "Excel file (*.xls)|*.xls"
        If saveDialog.ShowDialog() = DialogResult.OK Then

          Using excelDocument As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()

          excelDocument.Export(Me.userControlDataGridvwReportAuditByAsset.DataGrid(), saveDialog.FileName)
          End Using

          System.Diagnostics.Process.Start(saveDialog.FileName)

        End If
        End Using
      End If
    End Sub
#End Region


#Region " Print "

    ' Esta en el smart part de workwith
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
      ' Prints DeklaritGrid preview 
      If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
        ' The first call attaches the grid print document and blanks its names; later calls reuse
        ' that setup. This setup happens even when the work item is inactive, but the preview
        ' opens only when it is Active.
        Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
        '' To have the control on the dialog
        Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"

        Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
        Me.ultraPrintPreviewDialog1.Text = ""

      End If


      If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
        Me.ultraPrintPreviewDialog1.ShowDialog(Me)
      End If

    End Sub
#End Region

#Region "Select"
    ' Esta en el smart part de select
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)

      ' Check if the active item is this workitem 
      If InValidState() Then

        ' Set the variable with the row selected to pass the data to another smart part 
        m_RowSelected = Me.CurrentDataRow

        'set the return value to ok 
        Me.ParentForm.DialogResult = DialogResult.OK

      End If
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Gets the current row on each activation but takes no action with it.
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)

      ' La fila puede ser obtenida en cualquier momento en que se activa 
      ' la fila del grid
      If Not Me.CurrentDataRow Is Nothing Then

      End If

    End Sub



#Region "Properties"


    ''' <summary>
    ''' True only when the work item is Active and the grid has a current row. SelectHandler
    ''' requires both before it stores a row.
    ''' </summary>
    Private Function InValidState() As Boolean

      Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso _
        Not Me.CurrentDataRow Is Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
      Get
        ' A CurrentRowIndex of -1 means no current row, and Nothing is returned. Otherwise the
        ' index is applied to the DataView, so it follows the view's order rather than the
        ' underlying table's.
        If Me.userControlDataGridvwReportAuditByAsset.DataGrid.CurrentRowIndex = -1 Then
          Return Nothing
        Else
          Return Me.userControlDataGridvwReportAuditByAsset.DataView(Me.userControlDataGridvwReportAuditByAsset.DataGrid.CurrentRowIndex).Row
        End If
      End Get
    End Property

#End Region

  End Class
End Namespace
