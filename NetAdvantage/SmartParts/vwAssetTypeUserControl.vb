' Shows a read-only, filterable grid of asset types as a composite UI smart part, used either to
' browse them or to pick one in a selection dialog. The constructor builds the smart part info and
' hooks row activation. The container sets WorkWithMode and FillByRow, and the load handler reads
' both, so they must be set before the control loads to take effect. FillData pushes the two
' filter text boxes into the grid control, fills it, and hands the resulting DataSet to the work
' item type that the mode implies. Every command handler except Print checks that the controller's
' work item is active before doing anything; Print prepares its preview document first and only
' shows it when the work item is active.
Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.WinForms
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Resources
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.Printing
Imports Infragistics.Win.Misc
Imports Deklarit.Practices.CompositeUI.WinForms.SmartParts
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Namespace SmartParts

''' <summary>
''' The SmartPart attribute lets the composite UI builder create this control and inject the
''' controller property marked CreateNew.
''' </summary>
<SmartPart()> _
Public Class vwAssetTypeUserControl
  Inherits System.Windows.Forms.UserControl
  Implements ISmartPartInfoProvider
  Implements IFilteredView

#Region " Form Variable Declarations "
    'Class level declarations
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Written only by SelectHandler, so it stays Nothing until a selection succeeds with a current
    ''' row.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Optional filter row from the container; LoadDefault copies its non-null strAssetTypeName and
    ''' strAssetTypeDescription values into the filter boxes.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    Private m_Controller As eaAssetTypeController
    ''' <summary>
    ''' Set to True in LoadDefault when the filter row supplies at least one value; the load handler
    ''' then fills the grid at once. Nothing in this class sets it back to False.
    ''' </summary>
    Private parameterSeted As Boolean
#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Starts with a provider-style title; SetSmartPartInfoInformation overwrites Title and
        ' Description whenever the mode or filter row is set.
        smartPartInfo1 = New SmartPartInfo(Resources.Providerfor & " " & StringResources.vwAssetTypeDescription, Resources.WorkWithTitle & " " & StringResources.vwAssetTypeDescription)
        'Add any initialization after the InitializeComponent() call
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler userControlDataGridvwAssetType.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate
        Localize()
    End Sub

#Region "Localization"
    Private Sub Localize()
        Me.label1strAssetTypeName.Text = StringResources.vwAssetTypestrAssetTypeNameParameter
        Me.label1strAssetTypeDescription.Text = StringResources.vwAssetTypestrAssetTypeDescriptionParameter
    End Sub
#End Region

#Region "ISmartPartInfoProvider"
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Delegates to the provider holding smartPartInfo1, so the workspace sees whatever title
        ' SetSmartPartInfoInformation last wrote.
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

#Region "Controller"
    ''' <summary>
    ''' CreateNew makes the builder create a new controller for this view and inject it here; every
    ''' command handler dereferences m_Controller.WorkItem, so the control must be built through the
    ''' framework before commands run.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaAssetTypeController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As eaAssetTypeController)
            Me.m_Controller = Value
        End Set
    End Property
#End Region

#Region "Register Selected Row Provider Service"
    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is already set; the service exposes the
    ''' grid's selected rows to other parts of the controller's work item.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowsProviderService As New UltraGridSelectedRowsProviderService(Of vwAssetTypeDataSet)(Me.userControlDataGridvwAssetType.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowsProviderService)
    End Sub
#End Region

#Region " Form Events - Add Form Initialization Code Below the Load Handler "

#Region " Properties / Methods To Invoke From Container / Container Class "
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

    ''' <summary>
    ''' The title is the localized Select or Work with text followed by " eaAssetType ", chosen only
    ''' by the mode; Description is then made identical to it.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAssetType ", Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAssetType ", Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

#End Region

    ''' <summary>
    ''' The double-click handler is picked from the mode at load time: in Select mode a double-click
    ''' anywhere on the grid goes through SelectHandler.
    ''' </summary>
    Private Sub vwAssetTypeUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridvwAssetType.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGridvwAssetType.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If
        ' Rows cannot be deleted, edited or added, while column filtering, Outlook-style grouping
        ' and multi-column header sorting stay available.
        userControlDataGridvwAssetType.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGridvwAssetType.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGridvwAssetType.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        userControlDataGridvwAssetType.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGridvwAssetType.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        userControlDataGridvwAssetType.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti
        ' LoadDefault must run before the check below because it is what sets parameterSeted.
        LoadDefault()

        If parameterSeted Then
            ' The automatic fill is paged; FillAll turns paging off only for its own fill.
            userControlDataGridvwAssetType.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub
    ''' <summary>
    ''' Clears both filters, then uses a filter-row value only if its column exists in the row's
    ''' table and is not DBNull; each used value hides its text box and label, so that filter cannot
    ''' be changed by the user.
    ''' </summary>
    Private Sub LoadDefault()
        Me.textstrAssetTypeName.Text = ""
        Me.textstrAssetTypeDescription.Text = ""

        If Not (m_FillByRow Is Nothing) Then
            Dim sTitle As String = ""
            If m_FillByRow.Table.Columns.Contains("strAssetTypeName") AndAlso Not m_FillByRow("strAssetTypeName") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetTypeName, m_FillByRow("strAssetTypeName").ToString(), m_FillByRow.Table.Columns("strAssetTypeName").DataType)
                Me.parameterSeted = True
                Me.textstrAssetTypeName.Visible = False
                Me.label1strAssetTypeName.Visible = False
                ' Each supplied value appends ",value "; for name A and description B, sTitle
                ' becomes ",A ,B " and Substring(1) below yields "A ,B ".
                sTitle = sTitle & "," & m_FillByRow("strAssetTypeName").ToString() & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strAssetTypeDescription") AndAlso Not m_FillByRow("strAssetTypeDescription") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetTypeDescription, m_FillByRow("strAssetTypeDescription").ToString(), m_FillByRow.Table.Columns("strAssetTypeDescription").DataType)
                Me.parameterSeted = True
                Me.textstrAssetTypeDescription.Visible = False
                Me.label1strAssetTypeDescription.Visible = False
                sTitle = sTitle & "," & m_FillByRow("strAssetTypeDescription").ToString() & " "
            End If

            ' parameterSeted is set in the same branches that extend sTitle, which gives
            ' Substring(1) at least one character to drop.
            If Me.parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Resources.Select & "vwAssetType " & Resources.For & " " & sTitle.Substring(1)
                Else
                    Me.Text = Resources.Workwith & "vwAssetType " & Resources.For & " " & sTitle.Substring(1)
                End If
            End If


        End If
    End Sub
    ''' <summary>
    ''' Forwards to SelectHandler, so a double-click is subject to the same active-state and
    ''' current-row checks as the Select command.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Reads the filter boxes at call time, so empty boxes pass empty strings. The filled DataSet
    ''' is stored on the work item, cast to the selection-list type in Select mode and to the
    ''' work-with type otherwise; the cast throws if the work item is the other type. Only
    ''' Deklarit.Exception is caught and shown, and anything else reaches the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Me.userControlDataGridvwAssetType.ParameterstrAssetTypeName = Me.textstrAssetTypeName.Text
            Me.userControlDataGridvwAssetType.ParameterstrAssetTypeDescription = Me.textstrAssetTypeDescription.Text
            Me.userControlDataGridvwAssetType.Fill()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(Me.m_Controller.WorkItem, eaAssetTypeSelectionListWorkItem).DataSet = Me.userControlDataGridvwAssetType.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, vwAssetTypeWorkWithWorkItem).DataSet = Me.userControlDataGridvwAssetType.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        ' The caption reuses the smart part description, which reflects the current mode.
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The cast assumes the handler is attached only to UltraNumericEditor controls; selecting
        ' all on entry lets typing replace the whole value.
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a row from a new parameter table holding the current filter text; the row is returned
    ''' without being added to that table.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim parameterDataTable As DataTable = GetParameterDataTable()
        Dim newParameterDataRow As DataRow = parameterDataTable.NewRow()
        newParameterDataRow.Item("strAssetTypeName") = Me.textstrAssetTypeName.Text
        newParameterDataRow.Item("strAssetTypeDescription") = Me.textstrAssetTypeDescription.Text

        Return newParameterDataRow
    End Function

    ''' <summary>
    ''' Its two string columns use the same names LoadDefault looks for, so a row from this table
    ''' can be passed as FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim parameterDataTable As New DataTable("Parameters")

        Dim parameterDataColumn As DataColumn

        parameterDataColumn = New DataColumn("strAssetTypeName", GetType(String))
        parameterDataTable.Columns.Add(parameterDataColumn)

        parameterDataColumn = New DataColumn("strAssetTypeDescription", GetType(String))
        parameterDataTable.Columns.Add(parameterDataColumn)

        Return parameterDataTable
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    End Sub

    Private Sub DefaultAction()

    End Sub

    Private Sub DataGrid_SetFocus()
        ' Checks for an empty grid before activating the first row.
        If Me.userControlDataGridvwAssetType.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwAssetType.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridvwAssetType.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Its signature fits a ComponentEventArgs event, letting a component change trigger a refill
    ''' with the current filters.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub

#End Region

#Region "Commands"

    ''' <summary>
    ''' Saves FillByPage, fills unpaged, and restores the saved value in Finally, so paging comes
    ''' back even if FillData throws something other than Deklarit.Exception.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim oldFillByPage As Boolean = Me.userControlDataGridvwAssetType.DataGrid.FillByPage
            Me.userControlDataGridvwAssetType.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwAssetType.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Cancelling the dialog does nothing; on OK the grid is exported to the chosen .xls
            ' path and then opened with the program the shell associates with that file.
            Using dialogo As New SaveFileDialog()
            dialogo.DefaultExt = "xls"
            dialogo.Filter = "Excel file (*.xls)|*.xls"

            If dialogo.ShowDialog() = DialogResult.OK Then
                Using Exportador As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                Exportador.Export(Me.userControlDataGridvwAssetType.DataGrid, dialogo.FileName())
                End Using
                Process.Start(dialogo.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview is linked to the grid print document on first use; this setup happens even
        ' while the work item is inactive, and only showing the dialog depends on status.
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

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Requires an active work item and a current row, so with no current row the dialog stays
        ' open and SelectedRow keeps its earlier value.
        If InValidState() Then
            ' Setting the parent form's DialogResult closes it when it is shown modally, and the
            ' caller then reads SelectedRow.
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region

#Region "Diseable Command"

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
        If Not (Me.CurrentDataRow Is Nothing) Then


        End If
    End Sub

#End Region

#Region "Methods"

    Private Function InValidState() As Boolean
        ' AndAlso means CurrentDataRow is only evaluated when the work item is active.
        Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing
    End Function

#End Region
#Region "Properties"


    ''' <summary>
    ''' Indexes the control's DataView with the grid's current row index and returns the underlying
    ''' DataRow; an index of -1 means there is no current row and yields Nothing.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGridvwAssetType.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return (Me.userControlDataGridvwAssetType.DataView(Me.userControlDataGridvwAssetType.DataGrid.CurrentRowIndex)).Row
            End If
        End Get
    End Property
#End Region

End Class
End Namespace
