' Shows asset rows in a filterable, read-only grid hosted as a smart part, acting as a selection
' list or a browse list depending on WorkWithMode. The host sets WorkWithMode and FillByRow before
' the control loads. On Load, grid events are wired by mode, LoadDefault copies non-null FillByRow
' values into hidden filter boxes, and if any value was copied FillData runs at once. FillData
' passes the box values to the grid control as parameters, fills it, and gives the resulting
' DataSet to the controller's work item. Command handlers act only while that work item is Active,
' and Select stores the current row for SelectedRow and closes the parent form with OK.
Imports System
Imports System.Data
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports DeKlarit.Win.Helper
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports ZenlaRix

Namespace SmartParts
''' <summary>
''' Implements IFilteredView so a host can set the mode and a prefilter row, then read back the
''' chosen row once the parent form closes.
''' </summary>
<SmartPart()> _
Public Class sMoveUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView

#Region "Private Objects"
    ''' <summary>
    ''' Read during Load to pick the double-click wiring, so it must be set before the control
    ''' loads.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Stays Nothing until SelectHandler succeeds, and that is the only place it is assigned.
    ''' </summary>
    Dim m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Optional prefilter row whose columns are matched by name; missing columns and DBNull values
    ''' are skipped by LoadDefault.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    ''' <summary>
    ''' Its WorkItem status gates every command handler, and the WorkItem's concrete type must match
    ''' the mode for the cast in FillData.
    ''' </summary>
    Private m_Controller As eaAssetController
    ''' <summary>
    ''' Set to True by LoadDefault once any prefilter value is copied; Load checks it to decide
    ''' whether to fill the grid immediately.
    ''' </summary>
    Private parameterSeted As Boolean
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Initial title and description from resources; SetSmartPartInfoInformation overwrites
        ' both whenever WorkWithMode or FillByRow is set.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo( _
        Deklarit.Resources.Resources.Providerfor & " " & StringResources.sMoveDescription, _
        Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.sMoveDescription)
        ' The provider holds this single SmartPartInfo so GetSmartPartInfo can answer requests by
        ' info type.
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler userControlDataGridsMove.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        ' Add any initialization after the InitializeComponent call.
        Localize()

    End Sub
#End Region

#Region "Localization"
#Region "Localization"
    ''' <summary>
    ''' Runs from the constructor after InitializeComponent, because the labels must already exist
    ''' to receive their resource captions.
    ''' </summary>
    Private Sub Localize()
        label1strLocationName.Text = StringResources.sMovestrLocationNameParameter
        label1strSiteName.Text = StringResources.sMovestrSiteNameParameter
        label1strSerialNo.Text = StringResources.sMovestrSerialNoParameter
        label1strDepartmentName.Text = StringResources.sMovestrDepartmentNameParameter
        label1strCategoryDescription.Text = StringResources.sMovestrCategoryDescriptionParameter
        label1strAssetNo.Text = StringResources.sMovestrAssetNoParameter
        label1strAssetTypeDescription.Text = StringResources.sMovestrAssetTypeDescriptionParameter
    End Sub
#End Region
#End Region

#Region "Properties"
    ''' <summary>
    ''' Maps the grid's current row index into the wrapper's DataView. An index of -1 means no
    ''' current row and gives Nothing, which blocks selection. Index 3, for example, returns
    ''' DataView(3).Row, the fourth row in the view's order, not necessarily the table's.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGridsMove.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridsMove.DataView(userControlDataGridsMove.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region


#Region "ISmartPartInfoProvider Members"

    ''' <summary>
    ''' Retrieves a SmartPartInfo object given the type of the info that we want.
    ''' The Controller will read attributes that are attached to it and will put 
    ''' them into the SmartPart. Then, when an object calls GetSmartPartInfo,
    ''' the info provider will return the appropriate object.
    ''' </summary>
    ''' <param name="smartPartInfoType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo

        ' Get the smart part info...
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)

    End Function

#End Region

#Region "IController"
    ''' <summary>
    ''' CreateNew has ObjectBuilder create a fresh controller and inject it here when the control is
    ''' built.
    ''' </summary>
    <CreateNew()> _
      Public Property Controller() As eaAssetController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetController)
            m_Controller = Value
        End Set
    End Property
#End Region

#Region "IFilteredView Implementation"
    ''' <summary>
    ''' OnBuiltUp runs after injection, so Controller is already set when the grid's selected-rows
    ''' service is registered in its work item.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New UltraGridSelectedRowsProviderService(Of sMoveDataSet)(userControlDataGridsMove.DataGrid)
        Me.Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
    End Sub

    ''' <summary>
    ''' Also rebuilds the title, so the title follows the mode.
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
    ''' Values are only read by LoadDefault during Load, so a row set after Load does not reach the
    ''' filter boxes; the setter still refreshes the title.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing if the user closed the form without a valid selection.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' Selection mode uses the Select resource in the title, every other mode uses Workwith; the
    ''' description copies the title, so message box captions match it.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

#End Region

    Private Sub sMoveUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In Selection mode a double-click anywhere on the grid selects the current row; other
        ' modes hook row double-clicks instead.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            AddHandler userControlDataGridsMove.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridsMove.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If
        ' Makes the grid read-only (no delete, edit or add) while still letting users filter rows.
        With userControlDataGridsMove.DataGrid.DisplayLayout.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        End With
        ' Group-by layout lets users group by dragging column headers, and a header click sorts on
        ' that single column.
        userControlDataGridsMove.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        userControlDataGridsMove.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' Must run before the check below, because LoadDefault is what sets parameterSeted.
        LoadDefault()
        'If the parameters are not set then each of the parameters become 
        'visible
        If parameterSeted Then
            ' The automatic load fills by page; FillAll switches paging off temporarily.
            userControlDataGridsMove.DataGrid.FillByPage = True
            FillData() 'If Parameters are set then the data are filled
        End If

    End Sub

    ''' <summary>
    ''' Clears the seven filter boxes. Then, for each FillByRow column that exists and is not
    ''' DBNull, it copies the value with FormHelperClass.SetValue using the column's DataType, hides
    ''' the box and its label so the prefilter cannot be edited, and appends the value to the
    ''' caption text.
    ''' </summary>
    Private Sub LoadDefault()

        'Filter Information strings
        textstrLocationName.Text = ""
        textstrSiteName.Text = ""
        textstrSerialNo.Text = ""
        textstrDepartmentName.Text = ""
        textstrCategoryDescription.Text = ""
        textstrAssetNo.Text = ""
        textstrAssetTypeDescription.Text = ""
        ' Without a FillByRow the boxes stay empty and visible and no fill happens at load.
        If Not m_FillByRow Is Nothing Then
            ' Collects "," & value & " " for each copied column. For example, site "North" and
            ' asset "A1" give ",North ,A1 ", which Substring(1) turns into "North ,A1 ".
            Dim strText As String = ""
            If (m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso (Not m_FillByRow.Item("strLocationName") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrLocationName, m_FillByRow.Item("strLocationName").ToString, m_FillByRow.Table.Columns("strLocationName").DataType)
                parameterSeted = True
                textstrLocationName.Visible = False
                label1strLocationName.Visible = False
                strText &= "," & m_FillByRow.Item("strLocationName").ToString & " "
            End If
            If (m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso (Not m_FillByRow.Item("strSiteName") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrSiteName, m_FillByRow.Item("strSiteName").ToString, m_FillByRow.Table.Columns("strSiteName").DataType)
                parameterSeted = True
                textstrSiteName.Visible = False
                label1strSiteName.Visible = False
                strText &= "," & m_FillByRow.Item("strSiteName").ToString & " "
            End If
            If (m_FillByRow.Table.Columns.Contains("strSerialNo") AndAlso (Not m_FillByRow.Item("strSerialNo") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrSerialNo, m_FillByRow.Item("strSerialNo").ToString, m_FillByRow.Table.Columns("strSerialNo").DataType)
                parameterSeted = True
                textstrSerialNo.Visible = False
                label1strSerialNo.Visible = False
                strText &= "," & m_FillByRow.Item("strSerialNo").ToString & " "
            End If
            If (m_FillByRow.Table.Columns.Contains("strDepartmentName") AndAlso (Not m_FillByRow.Item("strDepartmentName") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrDepartmentName, m_FillByRow.Item("strDepartmentName").ToString, m_FillByRow.Table.Columns("strDepartmentName").DataType)
                parameterSeted = True
                textstrDepartmentName.Visible = False
                label1strDepartmentName.Visible = False
                strText &= "," & m_FillByRow.Item("strDepartmentName").ToString & " "
            End If
            If (m_FillByRow.Table.Columns.Contains("strCategoryDescription") AndAlso (Not m_FillByRow.Item("strCategoryDescription") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrCategoryDescription, m_FillByRow.Item("strCategoryDescription").ToString, m_FillByRow.Table.Columns("strCategoryDescription").DataType)
                parameterSeted = True
                textstrCategoryDescription.Visible = False
                label1strCategoryDescription.Visible = False
                strText &= "," & m_FillByRow.Item("strCategoryDescription").ToString & " "
            End If
            If (m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso (Not m_FillByRow.Item("strAssetNo") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrAssetNo, m_FillByRow.Item("strAssetNo").ToString, m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                textstrAssetNo.Visible = False
                label1strAssetNo.Visible = False
                strText &= "," & m_FillByRow.Item("strAssetNo").ToString & " "
            End If
            If (m_FillByRow.Table.Columns.Contains("strAssetTypeDescription") AndAlso (Not m_FillByRow.Item("strAssetTypeDescription") Is DBNull.Value)) Then
                FormHelperClass.SetValue(textstrAssetTypeDescription, m_FillByRow.Item("strAssetTypeDescription").ToString, m_FillByRow.Table.Columns("strAssetTypeDescription").DataType)
                parameterSeted = True
                textstrAssetTypeDescription.Visible = False
                label1strAssetTypeDescription.Visible = False
                strText &= "," & m_FillByRow.Item("strAssetTypeDescription").ToString & " "
            End If
            ' Only reached with at least one copied value, so strText always starts with a comma
            ' for Substring(1) to drop.
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                    Me.Text = String.Concat(Deklarit.Resources.Resources.Select, "sMove ", Deklarit.Resources.Resources.For, " ", strText.Substring(1))
                Else
                    Me.Text = String.Concat(Deklarit.Resources.Resources.Workwith, "sMove ", Deklarit.Resources.Resources.For, " ", strText.Substring(1))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adapts the grid's plain DoubleClick event to the Select command handler.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Box values must be copied into the wrapper's parameters before Fill, since Fill uses them.
    ''' Only Deklarit.Exception is caught and shown; any other exception propagates to the caller.
    ''' </summary>
    Overridable Sub FillData()
        Try
            userControlDataGridsMove.ParameterstrLocationName = textstrLocationName.Text
            userControlDataGridsMove.ParameterstrSiteName = textstrSiteName.Text
            userControlDataGridsMove.ParameterstrSerialNo = textstrSerialNo.Text
            userControlDataGridsMove.ParameterstrDepartmentName = textstrDepartmentName.Text
            userControlDataGridsMove.ParameterstrCategoryDescription = textstrCategoryDescription.Text
            userControlDataGridsMove.ParameterstrAssetNo = textstrAssetNo.Text
            userControlDataGridsMove.ParameterstrAssetTypeDescription = textstrAssetTypeDescription.Text
            userControlDataGridsMove.Fill()
            ' The cast follows the mode: Selection expects eaAssetSelectionListWorkItem, other
            ' modes expect sMoveWorkWithWorkItem. A different work item type throws
            ' InvalidCastException, which the catch below does not handle.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                CType(m_Controller.WorkItem, eaAssetSelectionListWorkItem).DataSet = userControlDataGridsMove.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, sMoveWorkWithWorkItem).DataSet = userControlDataGridsMove.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The caption uses Description, which SetSmartPartInfoInformation keeps equal to the title.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Selects the editor's whole content on entry so typing replaces it; sender must be an
    ''' UltraNumericEditor or CType throws.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor).SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a row in the GetParameterDataTable schema from the current box values. The column
    ''' names here must match that table or the assignment throws.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim parametersTable As DataTable = GetParameterDataTable()
        Dim newRow As DataRow = parametersTable.NewRow
        newRow("strLocationName") = textstrLocationName.Text
        newRow("strSiteName") = textstrSiteName.Text
        newRow("strSerialNo") = textstrSerialNo.Text
        newRow("strDepartmentName") = textstrDepartmentName.Text
        newRow("strCategoryDescription") = textstrCategoryDescription.Text
        newRow("strAssetNo") = textstrAssetNo.Text
        newRow("strAssetTypeDescription") = textstrAssetTypeDescription.Text
        Return newRow
    End Function


    ''' <summary>
    ''' Shared so callers can build a FillByRow-compatible row without an instance; the seven names
    ''' match those LoadDefault looks up.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim parametersTable As New DataTable("Parameters")
        Dim column As DataColumn
        column = New DataColumn("strLocationName", GetType(String))
        parametersTable.Columns.Add(column)
        column = New DataColumn("strSiteName", GetType(String))
        parametersTable.Columns.Add(column)
        column = New DataColumn("strSerialNo", GetType(String))
        parametersTable.Columns.Add(column)
        column = New DataColumn("strDepartmentName", GetType(String))
        parametersTable.Columns.Add(column)
        column = New DataColumn("strCategoryDescription", GetType(String))
        parametersTable.Columns.Add(column)
        column = New DataColumn("strAssetNo", GetType(String))
        parametersTable.Columns.Add(column)
        column = New DataColumn("strAssetTypeDescription", GetType(String))
        parametersTable.Columns.Add(column)
        Return parametersTable

    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub
    ''' <summary>
    ''' Activates the first row when the grid has rows and does nothing on an empty grid.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridsMove.DataGrid.Rows.Count > 0 AndAlso (Not userControlDataGridsMove.DataGrid.Rows(0) Is Nothing) Then
            userControlDataGridsMove.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Signature fits a ComponentEventArgs event; it refills with the current box values.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub

    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Loads every row without paging; the previous FillByPage value is restored in Finally
        ' even if FillData throws.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim FillByPage As Boolean = userControlDataGridsMove.DataGrid.FillByPage
            userControlDataGridsMove.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridsMove.DataGrid.FillByPage = FillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Ignored unless the work item is Active.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' If the user cancels the dialog nothing happens; otherwise the grid is written to the
            ' chosen .xls file, which is then opened with the shell's associated application.
            Using filedialog As New System.Windows.Forms.SaveFileDialog
            filedialog.DefaultExt = "xls"
            filedialog.Filter = "Excel file (*.xls)|*.xls"
            If filedialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Using excelExp As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                excelExp.Export(Me.userControlDataGridsMove.DataGrid, filedialog.FileName)
                End Using
                System.Diagnostics.Process.Start(filedialog.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview document is wired on the first call even when the work item is inactive, but
        ' the dialog is shown only while it is Active.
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
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Needs an Active work item and a current row. Setting DialogResult to OK closes a modally
        ' shown parent form, and ParentForm must not be Nothing.
        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then
            'doing nothing
        End If
    End Sub

    ''' <summary>
    ''' True only when the work item is Active and CurrentDataRow returns a row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso (Not CurrentDataRow Is Nothing)
    End Function

End Class
End Namespace
