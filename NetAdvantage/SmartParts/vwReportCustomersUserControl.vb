' Shows a read-only, filterable grid of report customers that is filtered by a company-name
' parameter and works either as a browse view or as a pick-one dialog. The framework injects the
' controller, and AddSelectedRowProviderService then registers a selected-rows service on the
' controller's work item. The caller sets WorkWithMode and FillByRow, and each of these setters
' retitles the smart part. On load, LoadDefault copies a company name from FillByRow into the
' hidden parameter box, and FillData runs at load only when that name was supplied; FillData fills
' the grid and hands its DataSet to the work item. Toolbar commands refill, export, print or
' select, and their main work happens only while the work item is active.
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports NetAdvantage.Controllers

Namespace SmartParts
<SmartPart()> _
Public Class vwReportCustomersUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

    ''' <summary>
    ''' Set through WorkWithMode. It picks the title text, and on load it decides whether a grid
    ''' double-click selects a row (FindView) or goes to the row double-click handler.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Filled by SelectHandler and read back through SelectedRow. It stays Nothing until a
    ''' selection succeeds.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Supplies the strCompanyName parameter. LoadDefault reads it only during Load, so it must be
    ''' set before the control loads.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    ''' <summary>
    ''' Its WorkItem is used to register the service, to check status before commands, and to
    ''' receive the filled DataSet.
    ''' </summary>
    Private m_Controller As vwReportCustomersController

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Creates the custom SmartPartInfo with the title and description.
        smartPartInfo1 = New SmartPartInfo( _
                                           Global.Deklarit.Resources.Resources.Providerfor + " " + StringResources.vwReportCustomersDescription, _
                                           Global.Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwReportCustomersDescription)
        ' Adds the custom smart part info to the info provider.
        infoProvider = New SmartPartInfoProvider
        ' The provider holds the same smartPartInfo1 object that SetSmartPartInfoInformation later
        ' retitles.
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler userControlDataGridvwReportCustomers.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Me.Localize()
    End Sub

    Private Sub Localize()
        Me.label1strCompanyName.Text = StringResources.vwReportCustomersstrCompanyNameParameter
    End Sub

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ''' <summary>
    ''' CreateNew has ObjectBuilder build a new controller and assign it here.
    ''' AddSelectedRowProviderService dereferences m_Controller, so it relies on this injection
    ''' having already happened.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.vwReportCustomersController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As NetAdvantage.Controllers.vwReportCustomersController)
            m_Controller = Value
        End Set
    End Property

    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        ' Wraps the grid so that other parts of the work item can read its selected rows.
        ' Registering under the interface type means lookups by ISelectedRowsProviderService find
        ' this instance.
        Dim service As UltraGridSelectedRowsProviderService(Of ZenlaRix.vwReportCustomersDataSet) = _
            New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwReportCustomersDataSet)(userControlDataGridvwReportCustomers.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), service)
    End Sub

    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            ' The mode must also be set before load, because the Load handler reads it to choose
            ' the double-click wiring.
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

#Region " Userform loading "
    ''' <summary>
    ''' In FindView the title becomes the Select resource followed by " vwReportCustomers ";
    ''' otherwise it uses Workwith. Description copies Title, so ShowMessage captions match it.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.FindView Then
            smartPartInfo1.Title = String.Format("{0} vwReportCustomers ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} vwReportCustomers ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    Private Sub vwReportCustomersUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.FindView Then
            'In find mode, handle double click a row as select, then close dialog
            AddHandler userControlDataGridvwReportCustomers.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGridvwReportCustomers.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If
        ' Makes the grid browse-only (no delete, edit or add) while still allowing filtering,
        ' group-by and multi-column sorting.
        Me.userControlDataGridvwReportCustomers.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwReportCustomers.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridvwReportCustomers.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGridvwReportCustomers.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGridvwReportCustomers.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwReportCustomers.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        ' LoadDefault has to run before the check, since it is what sets parameterSeted. With no
        ' company name from FillByRow, the grid stays empty until a toolbar command fills it.
        LoadDefault()
        If parameterSeted Then
            Me.userControlDataGridvwReportCustomers.DataGrid.FillByPage = True
            Me.FillData()
        End If
    End Sub

    ''' <summary>
    ''' Only ever assigned True, in LoadDefault, so once set it stays set for the life of the
    ''' control.
    ''' </summary>
    Private parameterSeted As Boolean
    Private Sub LoadDefault()
        ' Cleared first, so a FillByRow that lacks the column or holds DBNull there leaves an
        ' empty parameter.
        Me.textstrCompanyName.Text = ""
        If Me.m_FillByRow IsNot Nothing Then
            Dim strInfoMsg As String = ""
            ' Checking for the column before indexing avoids an exception when it is missing, and
            ' the DBNull test skips null values.
            If Me.m_FillByRow.Table.Columns.Contains("strCompanyName") AndAlso Not Me.m_FillByRow("strCompanyName") Is DBNull.Value Then
                ' The column's DataType tells FormHelperClass how to convert the text for the
                ' editor.
                FormHelperClass.SetValue(textstrCompanyName, Me.m_FillByRow("strCompanyName").ToString(), Me.m_FillByRow.Table.Columns("strCompanyName").DataType)
                parameterSeted = True
                ' The caller has fixed the parameter, so the input and its label are hidden.
                Me.textstrCompanyName.Visible = False
                Me.label1strCompanyName.Visible = False
                ' For example, "Acme" makes strInfoMsg ",Acme ", and Substring(1) below turns that
                ' into "Acme " in the title.
                strInfoMsg = strInfoMsg + "," + Me.m_FillByRow("strCompanyName").ToString() + " "
            End If
            If parameterSeted Then
                If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.FindView Then
                    ' Substring(1) is only reached when a value was added, so strInfoMsg always holds at
                    ' least the leading comma here.
                    Me.Text = Deklarit.Resources.Resources.Select + "vwReportCustomers " + Deklarit.Resources.Resources.For + " " + strInfoMsg.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith + "vwReportCustomers " + Deklarit.Resources.Resources.For + " " + strInfoMsg.Substring(1)
                End If
            End If
        End If
    End Sub

#End Region

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try
            ' The parameter is read from the textbox at fill time, so the value LoadDefault placed
            ' there (or "" when there was none) filters every fill.
            userControlDataGridvwReportCustomers.ParameterstrCompanyName = Me.textstrCompanyName.Text
            userControlDataGridvwReportCustomers.Fill()
            ' The cast requires the work item to be a vwReportCustomersWorkWithWorkItem. Only
            ' Deklarit.Exception is caught and shown; any other exception propagates to the
            ' caller.
            CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.vwReportCustomersWorkWithWorkItem).DataSet = Me.userControlDataGridvwReportCustomers.DataView.Table.DataSet
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selecting all the text on entry lets typing replace the value. The cast expects the
        ' sender to be an UltraNumericEditor.
        Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    Private Function GetParameterRow() As DataRow
        Dim dt As DataTable = GetParameterDataTable()
        Dim r As DataRow

        ' NewRow gives a row with the table's schema, but the row is not added to the table's
        ' Rows. A new table is built on each call.
        r = dt.NewRow

        r("strCompanyName") = Me.textstrCompanyName.Text

        Return r
    End Function

    ''' <summary>
    ''' The column name matches the one LoadDefault looks for, so a row from GetParameterRow can be
    ''' passed back in as FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim dt As DataTable
        Dim col As DataColumn

        dt = New DataTable("Parameters")

        col = New DataColumn("strCompanyName", GetType(String))

        dt.Columns.Add(col)

        Return dt
    End Function

#Region "Keys"


#End Region

#Region "Events"

#Region "DoubleClick Row"
    ' Manejo de doble click en edicion de la grilla
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub
#End Region

    Private Sub DefaultAction()
    End Sub

    Private Sub DataGrid_SetFocus()
        'Set Focus to Grid On First Row
        If userControlDataGridvwReportCustomers.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwReportCustomers.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwReportCustomers.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' The ComponentEventArgs signature lets this be attached as an event handler. It refills using
    ''' the current textbox parameter.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

#End Region

#Region "Grid Toolbar Handler"
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ' For example, with paging on, FillByPage becomes False for this one fill and is then
            ' restored to True. Restoring it in Finally keeps the setting even when FillData
            ' throws.
            Dim oldFillByPage As Boolean = userControlDataGridvwReportCustomers.DataGrid.FillByPage
            Me.userControlDataGridvwReportCustomers.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwReportCustomers.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ' Unlike FillAll, this keeps the current FillByPage setting.
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ' Export happens only if the user confirms a file name. Process.Start then opens the
            ' file with whatever program the shell associates with it.
            Using saveFileDialog1 As New SaveFileDialog
            saveFileDialog1.DefaultExt = "xls"
            saveFileDialog1.Filter = "Excel file (*.xls)|*.xls"
            If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Using excelExporter As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                excelExporter.Export(userControlDataGridvwReportCustomers.DataGrid, saveFileDialog1.FileName)
                End Using
                Process.Start(saveFileDialog1.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview dialog is wired to the grid print document on the first call only. This
        ' setup runs even when the work item is inactive, but the preview is shown only while it
        ' is active.
        If (IsNothing(Me.ultraPrintPreviewDialog1.Document)) Then
            'configure printpreviewdialog 
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing happens unless the work item is active and a current row exists. Setting
        ' DialogResult assumes the control sits on a form.
        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            ' Setting DialogResult on the parent form closes the modal dialog, so the row is
            ' stored first for callers reading SelectedRow afterwards.
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.CurrentDataRow Is Nothing Then Return
    End Sub

    Private Function InValidState() As Boolean
        ' Both conditions are required, so Select and a FindView double-click do nothing when no
        ' row is current.
        Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function

#End Region

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is current.
            If (userControlDataGridvwReportCustomers.DataGrid.CurrentRowIndex = -1) Then
                Return Nothing
            End If
            ' The index is looked up in the DataView rather than the table, and the underlying
            ' DataRow is returned.
            Return Me.userControlDataGridvwReportCustomers.DataView.Item(Me.userControlDataGridvwReportCustomers.DataGrid.CurrentRowIndex).Row
        End Get
    End Property
End Class
End Namespace
