' Shows vwCommsAsset rows in an Infragistics grid, filtered by four code parameters (site,
' location, department and asset type). The user can either browse the rows or pick one, which
' closes the hosting dialog. The host configures the view through the IFilteredView setters before
' vwCommsAssetUserControl_Load runs. That handler reads those values to choose the double-click
' behaviour, prefill and hide fixed parameters, and fill the grid at once only when FillByRow
' supplied a parameter. FillData pushes the text box values into the grid control, fills it and
' hands the resulting DataSet to the controller's work item, while the refresh, fill-all, export,
' print and select commands act only while that work item is active.
Imports ZenlaRix
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports NetAdvantage.Controllers
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Namespace SmartParts
    <SmartPart()> _
    Partial Public Class vwCommsAssetUserControl
        Inherits UserControl
        Implements ISmartPartInfoProvider, IFilteredView

        ''' <summary>
        ''' Holds the title and description the workspace shows for this part; ShowMessage also uses
        ''' the description as its message box caption.
        ''' </summary>
        Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
        ''' <summary>
        ''' Decides the title text and which double-click handler is attached, so it must be set
        ''' before the Load handler runs to affect the grid wiring.
        ''' </summary>
        Private m_WorkWithMode As WorkWithMode
        ''' <summary>
        ''' Set only by SelectHandler and read by the host through SelectedRow; it stays Nothing
        ''' until a selection succeeds.
        ''' </summary>
        Private m_RowSelected As DataRow
        Private m_FillByMethod As String = ""
        ''' <summary>
        ''' Optional row whose matching, non-null columns fix the filter parameters in LoadDefault.
        ''' </summary>
        Private m_FillByRow As DataRow
        Private infoProvider As SmartPartInfoProvider
        Private m_Controller As vwCommsAssetController
        ''' <summary>
        ''' Set True by LoadDefault when at least one parameter comes from m_FillByRow; it controls
        ''' the automatic fill on load and the "for ..." suffix in Text.
        ''' </summary>
        Private parameterSeted As Boolean

        Public Sub New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' The initial title and description pair resource prefixes with the localized
            ' description; SetSmartPartInfoInformation replaces both when the mode or fill row is
            ' set.
            smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + NetAdvantage.StringResources.vwCommsAssetDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + NetAdvantage.StringResources.vwCommsAssetDescription)
            infoProvider = New SmartPartInfoProvider()

            ' Registering the info object here is what lets GetSmartPartInfo return it when asked
            ' by type.
            infoProvider.Items.Add(smartPartInfo1)
            ' Row activation is hooked in the constructor, while double-click handling waits for
            ' Load because it depends on m_WorkWithMode.
            AddHandler userControlDataGridvwCommsAsset.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Localize()
        End Sub

#Region "Properties Initialization"

        ''' <summary>
        ''' Gives the four parameter labels localized text; LoadDefault may later hide some of them
        ''' together with their text boxes.
        ''' </summary>
        Private Sub Localize()
            Me.label1strSiteCode.Text = StringResources.vwCommsAssetstrSiteCodeParameter
            Me.label1strLocationCode.Text = StringResources.vwCommsAssetstrLocationCodeParameter
            Me.label1strDepartmentCode.Text = StringResources.vwCommsAssetstrDepartmentCodeParameter
            Me.label1strAssetTypeCode.Text = StringResources.vwCommsAssetstrAssetTypeCodeParameter

        End Sub

        ''' <summary>
        ''' Delegates to infoProvider, which holds only smartPartInfo1, so a matching type request
        ''' yields that object.
        ''' </summary>
        Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

        ''' <summary>
        ''' CreateNew makes ObjectBuilder create and inject a fresh controller on build-up; every
        ''' command handler dereferences m_Controller.WorkItem, so the view has to be built through
        ''' the framework.
        ''' </summary>
        <CreateNew()> Public Property Controller() As vwCommsAssetController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As vwCommsAssetController)
                m_Controller = Value
            End Set
        End Property

        ''' <summary>
        ''' OnBuiltUp runs after injection, so m_Controller is available; the grid-backed service is
        ''' registered under ISelectedRowsProviderService in the controller's work item so other
        ''' parts of that work item can read the grid's selected rows.
        ''' </summary>
        <OnBuiltUp()> Public Sub AddSelectedRowProviderService()
            Dim service As UltraGridSelectedRowsProviderService(Of vwCommsAssetDataSet) = New UltraGridSelectedRowsProviderService(Of vwCommsAssetDataSet)(userControlDataGridvwCommsAsset.DataGrid)
            m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
        End Sub


#End Region

#Region "IPartSetter"
        ''' <summary>
        ''' Setting the mode also rebuilds the smart part title immediately.
        ''' </summary>
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                Me.SetSmartPartInfoInformation()
            End Set
        End Property

        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' Like WorkWithMode, setting this refreshes the title; the row's values are applied later,
        ''' when LoadDefault runs during Load.
        ''' </summary>
        Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As DataRow)
                m_FillByRow = Value
                Me.SetSmartPartInfoInformation()
            End Set
        End Property

        ''' <summary>
        ''' Returns Nothing unless SelectHandler ran successfully.
        ''' </summary>
        Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

#End Region

        ''' <summary>
        ''' The title depends only on the mode: Select mode gives the Select resource followed by "
        ''' vwCommsAsset ", and any other mode uses Workwith; the description mirrors the title.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                smartPartInfo1.Title = String.Format("{0} vwCommsAsset ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} vwCommsAsset ", Deklarit.Resources.Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

        Private Sub vwCommsAssetUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

            ' In Select mode any double-click on the grid tries to select the current row and
            ' close the dialog; other modes get the row double-click handler instead.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                AddHandler userControlDataGridvwCommsAsset.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridvwCommsAsset.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If

            ' Makes the grid a read-only list (no delete, edit or add) while still allowing row
            ' filtering, the group-by area and single-column sorting on header click.
            userControlDataGridvwCommsAsset.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            userControlDataGridvwCommsAsset.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            userControlDataGridvwCommsAsset.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            userControlDataGridvwCommsAsset.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            userControlDataGridvwCommsAsset.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            userControlDataGridvwCommsAsset.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

            ' LoadDefault must run first so the text boxes already hold the fixed parameters when
            ' FillData reads them.
            LoadDefault()

            ' Without a parameter from FillByRow the grid stays empty until Refresh or FillAll;
            ' with one, paged filling is switched on before the first fill.
            If parameterSeted Then
                userControlDataGridvwCommsAsset.DataGrid.FillByPage = True
                FillData()
            End If

        End Sub

#Region "Fill Functions"

        ''' <summary>
        ''' Clears all four boxes, then copies each column of m_FillByRow that exists and is not
        ''' DBNull, converting it with FormHelperClass.SetValue using the column's DataType. Each
        ''' copied parameter is hidden with its label, so the user cannot change it.
        ''' </summary>
        Private Sub LoadDefault()
            textstrSiteCode.Text = ""
            textstrLocationCode.Text = ""
            textstrDepartmentCode.Text = ""
            textstrAssetTypeCode.Text = ""

            If Not Me.m_FillByRow Is Nothing Then
                Dim strText As String = ""
                If Me.m_FillByRow.Table.Columns.Contains("strSiteCode") AndAlso _
                        Not Me.m_FillByRow("strSiteCode") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrSiteCode, Me.m_FillByRow("strSiteCode").ToString, Me.m_FillByRow.Table.Columns("strSiteCode").DataType)
                    Me.parameterSeted = True
                    Me.textstrSiteCode.Visible = False
                    Me.label1strSiteCode.Visible = False
                    ' strText collects values with a leading comma, e.g. site "S1" and department
                    ' "D2" give ",S1 ,D2 ", and Substring(1) below turns that into "S1 ,D2 ".
                    strText = strText & "," & Me.m_FillByRow("strSiteCode").ToString() & " "
                End If
                If Me.m_FillByRow.Table.Columns.Contains("strLocationCode") AndAlso _
                        Not Me.m_FillByRow("strLocationCode") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrLocationCode, Me.m_FillByRow("strLocationCode").ToString, Me.m_FillByRow.Table.Columns("strLocationCode").DataType)
                    Me.parameterSeted = True
                    Me.textstrLocationCode.Visible = False
                    Me.label1strLocationCode.Visible = False
                    strText = strText & "," & Me.m_FillByRow("strLocationCode").ToString() & " "
                End If
                If Me.m_FillByRow.Table.Columns.Contains("strDepartmentCode") AndAlso _
                        Not Me.m_FillByRow("strDepartmentCode") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrDepartmentCode, Me.m_FillByRow("strDepartmentCode").ToString, Me.m_FillByRow.Table.Columns("strDepartmentCode").DataType)
                    Me.parameterSeted = True
                    Me.textstrDepartmentCode.Visible = False
                    Me.label1strDepartmentCode.Visible = False
                    strText = strText & "," & Me.m_FillByRow("strDepartmentCode").ToString() & " "
                End If
                If Me.m_FillByRow.Table.Columns.Contains("strAssetTypeCode") AndAlso _
                        Not Me.m_FillByRow("strAssetTypeCode") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrAssetTypeCode, Me.m_FillByRow("strAssetTypeCode").ToString, Me.m_FillByRow.Table.Columns("strAssetTypeCode").DataType)
                    Me.parameterSeted = True
                    Me.textstrAssetTypeCode.Visible = False
                    Me.label1strAssetTypeCode.Visible = False
                    strText = strText & "," & Me.m_FillByRow("strAssetTypeCode").ToString() & " "
                End If

                ' Text is rewritten only when at least one parameter came from the row, so strText
                ' is never empty when Substring(1) runs.
                If Me.parameterSeted Then
                    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                        Me.Text = Deklarit.Resources.Resources.Select + "vwCommsAsset " + Deklarit.Resources.Resources.For + " " + strText.Substring(1)
                    Else
                        Me.Text = Deklarit.Resources.Resources.Workwith + "vwCommsAsset " + Deklarit.Resources.Resources.For + " " + strText.Substring(1)
                    End If
                End If
            End If
        End Sub

        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub

        ''' <summary>
        ''' Copies the current text box values into the grid control's parameters, fills it, then
        ''' stores the filled table's DataSet on the work item; the CType requires the controller's
        ''' work item to be a vwCommsAssetWorkWithWorkItem, otherwise it throws.
        ''' </summary>
        Public Overridable Sub FillData()

            Try
                userControlDataGridvwCommsAsset.ParameterstrSiteCode = textstrSiteCode.Text
                userControlDataGridvwCommsAsset.ParameterstrLocationCode = textstrLocationCode.Text
                userControlDataGridvwCommsAsset.ParameterstrDepartmentCode = textstrDepartmentCode.Text
                userControlDataGridvwCommsAsset.ParameterstrAssetTypeCode = textstrAssetTypeCode.Text
                userControlDataGridvwCommsAsset.Fill()
                CType(m_Controller.WorkItem, WorkItems.vwCommsAssetWorkWithWorkItem).DataSet = Me.userControlDataGridvwCommsAsset.DataView.Table.DataSet

            Catch ex As Deklarit.Exception
                ShowMessage(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Shows an OK-only message box with an information icon.
        ''' </summary>
        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Sub

        ''' <summary>
        ''' Selecting all text on entry lets typing replace the whole value; the sender must be an
        ''' UltraNumericEditor or the CType throws.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
            numericEditor.SelectAll()
        End Sub

        ''' <summary>
        ''' Builds a row with the same four columns from the current text box values; the row comes
        ''' from NewRow and is not added to its table.
        ''' </summary>
        Private Function GetParameterRow() As DataRow
            Dim row As DataRow
            Dim table As DataTable
            table = GetParameterDataTable()
            row = table.NewRow()
            row("strSiteCode") = textstrSiteCode.Text
            row("strLocationCode") = textstrLocationCode.Text
            row("strDepartmentCode") = textstrDepartmentCode.Text
            row("strAssetTypeCode") = textstrAssetTypeCode.Text
            Return row
        End Function

        ''' <summary>
        ''' Shared, so callers can get the parameter schema without an instance; all four columns
        ''' are strings whose names match those LoadDefault looks for.
        ''' </summary>
        Public Shared Function GetParameterDataTable() As DataTable
            Dim table As DataTable = New DataTable("Parameters")
            Dim column As DataColumn

            column = New DataColumn("strSiteCode", GetType(String))
            table.Columns.Add(column)
            column = New DataColumn("strLocationCode", GetType(String))
            table.Columns.Add(column)
            column = New DataColumn("strDepartmentCode", GetType(String))
            table.Columns.Add(column)
            column = New DataColumn("strAssetTypeCode", GetType(String))
            table.Columns.Add(column)
            Return table
        End Function

#End Region

#Region "DataGrid Handlers"

        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        End Sub

        Private Sub DefaultAction()
        End Sub

        Private Sub DataGrid_SetFocus()
            ' Activates the first row only when the grid has at least one row.
            If Me.userControlDataGridvwCommsAsset.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwCommsAsset.DataGrid.Rows(0) Is Nothing Then
                Me.userControlDataGridvwCommsAsset.DataGrid.Rows(0).Activate()
            End If
        End Sub

#End Region

#Region "Command Handlers"

        ''' <summary>
        ''' Matches a ComponentEventArgs event signature and refills without checking the work item
        ''' status.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            FillData()
        End Sub

        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Saves FillByPage and turns it off so FillData loads every row; Finally restores
                ' it even when FillData throws.
                Dim fillByPage As Boolean = userControlDataGridvwCommsAsset.DataGrid.FillByPage
                userControlDataGridvwCommsAsset.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    userControlDataGridvwCommsAsset.DataGrid.FillByPage = fillByPage
                End Try

            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                ' Nothing is exported unless the user confirms a file name; the exporter writes
                ' the grid to that file, and Process.Start then opens it with the application
                ' associated with its extension.
                Using saveFileDialog1 As New SaveFileDialog()
                saveFileDialog1.DefaultExt = "xls"
                saveFileDialog1.Filter = "Excel file (*.xls)|*.xls"
                If (saveFileDialog1.ShowDialog() = DialogResult.OK) Then
                    Using excelExporter As UltraGridExcelExporter = New UltraGridExcelExporter()
                    excelExporter.Export(userControlDataGridvwCommsAsset.DataGrid, saveFileDialog1.FileName)
                    End Using
                    Process.Start(saveFileDialog1.FileName)
                End If
                End Using
            End If
        End Sub

        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)

            ' The preview dialog is attached to the grid print document on the first Print only;
            ' this happens even while the work item is inactive, though the dialog is shown only
            ' when it is active.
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
            ' Needs an active work item and a current row; storing the row before setting
            ' ParentForm.DialogResult to OK closes a modal host form with SelectedRow already
            ' available.
            If InValidState() Then
                ' ParentForm must be set, so the control has to be hosted in a form.
                m_RowSelected = CurrentDataRow
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

#End Region

        ''' <summary>
        ''' True only when the work item is active and the grid has a current row.
        ''' </summary>
        Private Function InValidState() As Boolean
            Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing)
        End Function

        ''' <summary>
        ''' A CurrentRowIndex of -1 means there is no current row; otherwise the index is applied to
        ''' the DataView and that view row's underlying DataRow is returned.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If userControlDataGridvwCommsAsset.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return userControlDataGridvwCommsAsset.DataView(userControlDataGridvwCommsAsset.DataGrid.CurrentRowIndex).Row
            End Get
        End Property

        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentDataRow Is Nothing Then
            End If
        End Sub

    End Class

End Namespace
