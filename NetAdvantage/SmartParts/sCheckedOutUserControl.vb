' A Windows Forms smart part that lists asset records in an embedded grid control, filtered by
' seven text inputs and one checkbox, and serves both a selection mode and a browse ("work with")
' mode through IFilteredView. The host sets Controller, WorkWithMode and FillByRow.
' sCheckedOutUserControl_Load then makes the grid read-only, and LoadDefault copies matching
' FillByRow columns into the filter inputs and hides them. If anything was copied, FillData runs
' at once. FillData pushes the filter values into the grid control, fills it, and hands the
' resulting DataSet to the controller's work item, cast by mode. The command handlers act only
' while that work item is active, and SelectHandler stores the current row and closes the parent
' form with OK.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports System.Drawing.Printing
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Namespace SmartParts
Partial Public Class sCheckedOutUserControl
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    ''' <summary>
    ''' InitializeComponent has to run first, because the grid, labels and text boxes used below are
    ''' created there. The smart part info starts with a provider title built from resource strings,
    ''' which SetSmartPartInfoInformation later overwrites.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo( _
               Deklarit.Resources.Resources.Providerfor + " " + StringResources.sCheckedOutDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.sCheckedOutDescription)


        ' The provider holds the same smartPartInfo1 object that later setters change, so new
        ' titles show through GetSmartPartInfo without adding the object again.
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider()
        infoProvider.Items.Add(smartPartInfo1)

        ' This handler is hooked whatever the mode. The double-click handlers are chosen later in
        ' the load handler, because WorkWithMode is set only after construction.
        AddHandler Me.userControlDataGridsCheckedOut.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        'Effettua la localizzazione
        Call Localize()
    End Sub

    ''' <summary>
    ''' Only label captions are localized. The text boxes and the checkbox keep their designer text
    ''' until LoadDefault sets them.
    ''' </summary>
    Private Sub Localize()

        Me.label1strLocationName.Text = StringResources.sCheckedOutstrLocationNameParameter
        Me.label1strSiteName.Text = StringResources.sCheckedOutstrSiteNameParameter
        Me.label1strSerialNo.Text = StringResources.sCheckedOutstrSerialNoParameter
        Me.label1strDepartmentName.Text = StringResources.sCheckedOutstrDepartmentNameParameter
        Me.label1strCategoryDescription.Text = StringResources.sCheckedOutstrCategoryDescriptionParameter
        Me.label1strAssetNo.Text = StringResources.sCheckedOutstrAssetNoParameter
        Me.label1strAssetTypeDescription.Text = StringResources.sCheckedOutstrAssetTypeDescriptionParameter
        Me.label1boolIsCheckedOut.Text = StringResources.sCheckedOutboolIsCheckedOutParameter

     End Sub

    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    ''' <summary>
    ''' Delegates to infoProvider, which answers from the single SmartPartInfo added in the
    ''' constructor.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#Region "Initialize User Control"

    ''' <summary>
    ''' Decides the title wording, which double-click event is hooked, and which work item type
    ''' FillData casts to.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    Private m_Controller As eaAssetController
    ''' <summary>
    ''' Set only by SelectHandler, so it stays Nothing until a row has been selected.
    ''' </summary>
    Private m_RowSelected As System.Data.DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' A row from a calling entity. Its columns whose names match a filter input seed that input in
    ''' LoadDefault.
    ''' </summary>
    Private m_FillByRow As DataRow


    ''' <summary>
    ''' ObjectBuilder creates and injects a new controller when the control is built up. Most
    ''' handlers read m_Controller.WorkItem and assume this injection has happened.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As eaAssetController
        Get
            Return m_Controller
        End Get
        Set(ByVal value As eaAssetController)
            m_Controller = value
        End Set
    End Property


    'Add the services after the user control has been built up; the controls will be initialized at this point.
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        'Create the grid provider service and add it to the controller's workitem services collection.
        Dim gridProviderService As UltraGridSelectedRowsProviderService(Of ZenlaRix.sCheckedOutDataSet) = _
           New UltraGridSelectedRowsProviderService(Of ZenlaRix.sCheckedOutDataSet)(Me.userControlDataGridsCheckedOut.DataGrid)
        ' Registering under ISelectedRowsProviderService lets other components in the same work
        ' item read the grid's selected rows. It runs in OnBuiltUp because m_Controller is set
        ' only during build-up.
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), _
           gridProviderService)

    End Sub

    ''' <summary>
    ''' Changing the mode refreshes the title right away.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            Me.m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property


    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Storing the row refreshes the title, but its values reach the filter inputs only when
    ''' LoadDefault runs.
    ''' </summary>
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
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
    ''' The title depends only on the mode. In Select mode it is the Select resource followed by "
    ''' eaAsset ", trailing space included. The description copies the title, so ShowMessage boxes
    ''' carry the same caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()

        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaAsset ", (Deklarit.Resources.Resources.Select))
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaAsset ", (Deklarit.Resources.Resources.Workwith))
        End If
        Me.smartPartInfo1.Description = smartPartInfo1.Title

    End Sub

    ''' <summary>
    ''' In Select mode, any grid DoubleClick goes through Select_Click to SelectHandler, which acts
    ''' only when a current row exists. In the other mode, DoubleClickRow is routed to
    ''' DataGrid_DoubleClickRow.
    ''' </summary>
    Private Sub sCheckedOutUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Associo all'evento doppio click del grid la gestioen della selezione se in modalità seleziona
        'Event Handler
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler Me.userControlDataGridsCheckedOut.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler Me.userControlDataGridsCheckedOut.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        'remove delete, update and add ability 
        Me.userControlDataGridsCheckedOut.DataGrid.DisplayLayout.Override.AllowDelete = _
              Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridsCheckedOut.DataGrid.DisplayLayout.Override.AllowUpdate = _
              Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGridsCheckedOut.DataGrid.DisplayLayout.Override.AllowAddNew = _
              Infragistics.Win.UltraWinGrid.AllowAddNew.No
        'enable grid row filtering
        Me.userControlDataGridsCheckedOut.DataGrid.DisplayLayout.Override.AllowRowFiltering = _
              Infragistics.Win.DefaultableBoolean.True
        ' OutlookGroupBy lets the user group rows by dragging column headers into the group-by
        ' area, and a header click sorts by that one column.
        Me.userControlDataGridsCheckedOut.DataGrid.DisplayLayout.ViewStyleBand = _
              Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridsCheckedOut.DataGrid.DisplayLayout.Override.HeaderClickAction = _
            Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' LoadDefault must run before the check below, since it is what sets parameterSeted.
        LoadDefault()

        ' The grid fills automatically, in pages, only when the caller supplied at least one
        ' filter value. Otherwise it stays empty until a Refresh or FillAll command.
        If Me.parameterSeted = True Then
            Me.userControlDataGridsCheckedOut.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Set to True by LoadDefault when any FillByRow column is copied, and never set back to False
    ''' in this class.
    ''' </summary>
    Private parameterSeted As Boolean

    ''' <summary>
    ''' Clears the seven text filters; the checkbox keeps its current state. Then, for each known
    ''' column that FillByRow has with a non-null value, it copies the value using the column's data
    ''' type and hides the input and its label, so the user cannot change a filter fixed by the
    ''' caller.
    ''' </summary>
    Private Sub LoadDefault()

        Me.textstrLocationName.Text = ""
        Me.textstrSiteName.Text = ""
        Me.textstrSerialNo.Text = ""
        Me.textstrDepartmentName.Text = ""
        Me.textstrCategoryDescription.Text = ""
        Me.textstrAssetNo.Text = ""
        Me.textstrAssetTypeDescription.Text = ""

        'Se chiamata da un altra entità, avvalora i dati della foreign key
        If Not Me.m_FillByRow Is Nothing Then

            ' Collects ",value " for each copied column. For example, strSiteName "North" and
            ' strAssetNo "A1" give ",North ,A1 ", which Substring(1) below turns into "North ,A1
            ' ".
            Dim parameterFilled As String = ""
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso Not Me.m_FillByRow("strLocationName") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrLocationName, Me.m_FillByRow("strLocationName").ToString, Me.m_FillByRow.Table.Columns("strLocationName").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrLocationName.Visible = False
                Me.label1strLocationName.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strLocationName").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso Not Me.m_FillByRow("strSiteName") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrSiteName, Me.m_FillByRow("strSiteName").ToString, Me.m_FillByRow.Table.Columns("strSiteName").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrSiteName.Visible = False
                Me.label1strSiteName.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strSiteName").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strSerialNo") AndAlso Not Me.m_FillByRow("strSerialNo") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrSerialNo, Me.m_FillByRow("strSerialNo").ToString, Me.m_FillByRow.Table.Columns("strSerialNo").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrSerialNo.Visible = False
                Me.label1strSerialNo.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strSerialNo").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strDepartmentName") AndAlso Not Me.m_FillByRow("strDepartmentName") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrDepartmentName, Me.m_FillByRow("strDepartmentName").ToString, Me.m_FillByRow.Table.Columns("strDepartmentName").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrDepartmentName.Visible = False
                Me.label1strDepartmentName.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strDepartmentName").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strCategoryDescription") AndAlso Not Me.m_FillByRow("strCategoryDescription") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrCategoryDescription, Me.m_FillByRow("strCategoryDescription").ToString, Me.m_FillByRow.Table.Columns("strCategoryDescription").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrCategoryDescription.Visible = False
                Me.label1strCategoryDescription.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strCategoryDescription").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso Not Me.m_FillByRow("strAssetNo") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetNo, Me.m_FillByRow("strAssetNo").ToString, Me.m_FillByRow.Table.Columns("strAssetNo").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrAssetNo.Visible = False
                Me.label1strAssetNo.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strAssetNo").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("strAssetTypeDescription") AndAlso Not Me.m_FillByRow("strAssetTypeDescription") Is System.DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetTypeDescription, Me.m_FillByRow("strAssetTypeDescription").ToString, Me.m_FillByRow.Table.Columns("strAssetTypeDescription").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.textstrAssetTypeDescription.Visible = False
                Me.label1strAssetTypeDescription.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("strAssetTypeDescription").ToString + " "
            End If
            'properties usercontrol for parameters
            If Me.m_FillByRow.Table.Columns.Contains("boolIsCheckedOut") AndAlso Not Me.m_FillByRow("boolIsCheckedOut") Is System.DBNull.Value Then
                ' The Boolean column reaches the checkbox as its string form, such as "True",
                ' along with the column's type for FillHelperClass.SetValue to convert.
                FormHelperClass.SetValue(Me.checkboolIsCheckedOut, Me.m_FillByRow("boolIsCheckedOut").ToString, Me.m_FillByRow.Table.Columns("boolIsCheckedOut").DataType)
                Me.parameterSeted = True
                'valorizzazine della visibilita in base ai parametri
                Me.checkboolIsCheckedOut.Visible = False
                Me.label1boolIsCheckedOut.Visible = False
                parameterFilled = parameterFilled + "," + Me.m_FillByRow("boolIsCheckedOut").ToString + " "
            End If

            ' The caption joins the mode resource, "sCheckedOut ", the For resource and the
            ' collected values. With the example above, the values part is "North ,A1 ".
            If Me.parameterSeted = True Then
                If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select + "sCheckedOut " + Deklarit.Resources.Resources.For + " " + parameterFilled.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith + "sCheckedOut " + Deklarit.Resources.Resources.For + " " + parameterFilled.Substring(1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adapts the grid's plain DoubleClick event to the Select command handler.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Every filter value is pushed into the grid control, including those hidden in LoadDefault,
    ''' before Fill runs. The DataSet behind the grid's DataView is then handed to the work item. In
    ''' Select mode the work item must be an eaAssetSelectionListWorkItem, and otherwise an
    ''' sCheckedOutWorkWithWorkItem, or the CType throws an InvalidCastException, which the Catch
    ''' below does not handle.
    ''' </summary>
    Public Overridable Sub FillData()
        Try

            Me.userControlDataGridsCheckedOut.ParameterstrLocationName = Me.textstrLocationName.Text
            Me.userControlDataGridsCheckedOut.ParameterstrSiteName = Me.textstrSiteName.Text
            Me.userControlDataGridsCheckedOut.ParameterstrSerialNo = Me.textstrSerialNo.Text
            Me.userControlDataGridsCheckedOut.ParameterstrDepartmentName = Me.textstrDepartmentName.Text
            Me.userControlDataGridsCheckedOut.ParameterstrCategoryDescription = Me.textstrCategoryDescription.Text
            Me.userControlDataGridsCheckedOut.ParameterstrAssetNo = Me.textstrAssetNo.Text
            Me.userControlDataGridsCheckedOut.ParameterstrAssetTypeDescription = Me.textstrAssetTypeDescription.Text
            Me.userControlDataGridsCheckedOut.ParameterboolIsCheckedOut = Me.checkboolIsCheckedOut.Checked
            Me.userControlDataGridsCheckedOut.Fill()

            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, eaAssetSelectionListWorkItem).DataSet = Me.userControlDataGridsCheckedOut.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, sCheckedOutWorkWithWorkItem).DataSet = Me.userControlDataGridsCheckedOut.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ' Only Deklarit exceptions become an information box; any other exception propagates
            ' to the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        ' The box caption is the smart part description, which SetSmartPartInfoInformation keeps
        ' equal to the title.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selects the whole value when a numeric editor gets focus, so typing replaces it. The sender
    ''' must be an UltraNumericEditor, or the CType throws.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a row with the GetParameterDataTable schema holding the current filter values. NewRow
    ''' does not add the row to its table, and the result is returned through the function-name
    ''' variable.
    ''' </summary>
    Private Function GetParameterRow() As DataRow

        Dim dt As DataTable = GetParameterDataTable()
        GetParameterRow = dt.NewRow()
        GetParameterRow.Item("strLocationName") = Me.textstrLocationName.Text
        GetParameterRow.Item("strSiteName") = Me.textstrSiteName.Text
        GetParameterRow.Item("strSerialNo") = Me.textstrSerialNo.Text
        GetParameterRow.Item("strDepartmentName") = Me.textstrDepartmentName.Text
        GetParameterRow.Item("strCategoryDescription") = Me.textstrCategoryDescription.Text
        GetParameterRow.Item("strAssetNo") = Me.textstrAssetNo.Text
        GetParameterRow.Item("strAssetTypeDescription") = Me.textstrAssetTypeDescription.Text
        GetParameterRow.Item("boolIsCheckedOut") = Me.checkboolIsCheckedOut.Checked


    End Function

    ''' <summary>
    ''' Shared and rebuilt on each call. The schema has seven String columns and one Boolean, with
    ''' the same names LoadDefault looks for in FillByRow and GetParameterRow fills.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable

        Dim dt As DataTable = New DataTable("Parameters")
        Dim currentColumn As DataColumn

        currentColumn = New DataColumn("strLocationName", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("strSiteName", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("strSerialNo", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("strDepartmentName", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("strCategoryDescription", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("strAssetNo", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("strAssetTypeDescription", GetType(System.String))
        dt.Columns.Add(currentColumn)
        currentColumn = New DataColumn("boolIsCheckedOut", GetType(System.Boolean))
        dt.Columns.Add(currentColumn)
        Return dt
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub

    ''' <summary>
    ''' Activates the first grid row when there is one. The count check prevents indexing an empty
    ''' row collection.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGridsCheckedOut.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridsCheckedOut.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGridsCheckedOut.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Its signature fits ComponentEventArgs events. It refills the grid using the current filter
    ''' inputs.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub


    ''' <summary>
    ''' Turns off paging so that FillData loads every matching row, then restores the previous
    ''' setting in Finally, even when FillData throws a non-Deklarit exception. Nothing happens
    ''' unless the work item is active.
    ''' </summary>
    <DeKlarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim hasToFillByPage As Boolean = Me.userControlDataGridsCheckedOut.DataGrid.FillByPage
            Me.userControlDataGridsCheckedOut.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridsCheckedOut.DataGrid.FillByPage = hasToFillByPage
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Refills using the current paging setting, and only while the work item is active.
    ''' </summary>
    <DeKlarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If

    End Sub

#Region "Datagrid Events"

    ''' <summary>
    ''' On OK, the grid is written to the chosen .xls file, the exporter is disposed, and the file
    ''' is opened through its shell association. Cancelling the dialog does nothing.
    ''' </summary>
    <DeKlarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then

            Using saveFileDialog As New SaveFileDialog

            saveFileDialog.DefaultExt = "xls"
            saveFileDialog.Filter = "Excel file (*.xls)|*.xls"

            If saveFileDialog.ShowDialog() = DialogResult.OK Then

                Using excelExport As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                excelExport.Export(Me.userControlDataGridsCheckedOut.DataGrid, saveFileDialog.FileName)
                End Using
                System.Diagnostics.Process.Start(saveFileDialog.FileName)

            End If
            End Using
        End If
    End Sub


    ''' <summary>
    ''' The grid print document is attached to the preview dialog only on the first call, when
    ''' Document is still Nothing, and later calls reuse it. This setup runs even when the work item
    ''' is inactive, but the preview is shown, owned by this control, only while the work item is
    ''' active.
    ''' </summary>
    <DeKlarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub



    ''' <summary>
    ''' When the work item is active and a current row exists, the row is stored for SelectedRow.
    ''' Setting DialogResult on a modally shown parent form closes it, so the caller reads
    ''' SelectedRow afterwards. ParentForm must not be Nothing here.
    ''' </summary>
    <DeKlarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If

    End Sub



    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not CurrentDataRow Is Nothing Then
        End If

    End Sub

#End Region

#Region "Escape or parent state block command"

    ''' <summary>
    ''' True only when the work item is active and the grid has a current row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function

#End Region


#Region " __Helper functions__ "


    ''' <summary>
    ''' A CurrentRowIndex of -1 means no current row, so Nothing is returned. Otherwise the index is
    ''' used as a position in the control's DataView, and that view row's underlying DataRow is
    ''' returned.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGridsCheckedOut.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return Me.userControlDataGridsCheckedOut.DataView(Me.userControlDataGridsCheckedOut.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

#End Region

End Class
End Namespace
