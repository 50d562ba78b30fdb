' A read-only, filterable grid of customer contacts that can be filtered by first name, last name,
' company name and company type, hosted as a smart part. The host sets WorkWithMode, FillByRow and
' the injected controller before the control loads. The load handler then copies preset values
' into the filter boxes and, if any were copied, fills the grid at once. FillData sends the box
' values to the grid control, fills it, and hands the resulting DataSet to the controller's work
' item, whose type depends on the mode. In choose mode a double click or the Select command stores
' the current row and closes the parent form with OK, so the caller reads SelectedRow afterwards.
Imports System.Data
Imports Deklarit.Resources
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Infragistics.Win.Printing
Imports System.Drawing.Printing
Imports Deklarit.Practices.CompositeUI.Commands
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Deklarit.Practices.CompositeUI.NetAdvantage.ComponentExtenders

Namespace SmartParts
    <SmartPart()> _
    Partial Public Class vwCustomerContactsUserControl
        Implements ISmartPartInfoProvider, IFilteredView


#Region "Variable"

        ''' <summary>
        ''' Picks the title prefix, the grid's double-click wiring, and which work item type
        ''' FillData casts to.
        ''' </summary>
        Private m_WorkWithMode As WorkWithMode
        ''' <summary>
        ''' Set only by SelectHandler, so it stays Nothing until a row is chosen; it is exposed
        ''' through SelectedRow.
        ''' </summary>
        Private m_RowSelected As DataRow
        Private m_FillByMethod As String = ""
        ''' <summary>
        ''' Supplies preset filter values. LoadDefault looks only for columns with the four
        ''' parameter names, so a row from any table with matching column names works.
        ''' </summary>
        Private m_FillByRow As DataRow
        Private m_Controller As NetAdvantage.Controllers.xContactsController
        ''' <summary>
        ''' Becomes True once LoadDefault copies at least one non-null preset; nothing here sets it
        ''' back to False.
        ''' </summary>
        Private parameterSeted As Boolean

#End Region

#Region "Constructor"

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call

            smartPartInfo1 = New SmartPartInfo(Resources.Providerfor + " " + StringResources.vwCustomerContactsDescription, _
            Resources.WorkWithTitle + " " + StringResources.vwCustomerContactsDescription)
            ' The provider holds the single info item whose Title and Description
            ' SetSmartPartInfoInformation rewrites later.
            infoProvider = New SmartPartInfoProvider()
            Me.infoProvider.Items.Add(smartPartInfo1)
            AddHandler userControlDataGridvwCustomerContacts.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Localize()
        End Sub

        Private Sub Localize()
            label1strFirstName.Text = StringResources.vwCustomerContactsstrFirstNameParameter
            label1strLastName.Text = StringResources.vwCustomerContactsstrLastNameParameter
            label1strCompanyName.Text = StringResources.vwCustomerContactsstrCompanyNameParameter
            label1strCompanyType.Text = StringResources.vwCustomerContactsstrCompanyTypeParameter
        End Sub
#End Region

#Region " ISmartPartInfoProvider "
        Private infoProvider As SmartPartInfoProvider
        Private smartPartInfo1 As SmartPartInfo

        ' Implement ISmartPartInfoProvider.GetSmartPartInfo.
        Public Shadows Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            ' Answers from infoProvider, whose only item is smartPartInfo1.
            Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

#End Region

#Region "Property"

        ''' <summary>
        ''' ObjectBuilder creates and injects a new controller during build-up.
        ''' AddSelectedRowProviderService, the commands and FillData all dereference it, so they
        ''' fail if the control is used without being built up.
        ''' </summary>
        <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.xContactsController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.xContactsController)
                m_Controller = Value
            End Set
        End Property

#End Region

#Region "Method"

        'Agrego Servicio SelectedRowProvider
        <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub AddSelectedRowProviderService()
            ' Wraps the grid so other parts of the work item can read its selected rows through
            ' ISelectedRowsProviderService. This runs after build-up, when m_Controller has
            ' already been injected.
            Dim SelectedRowsProviderService As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwCustomerContactsDataSet) = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwCustomerContactsDataSet)(Me.userControlDataGridvwCustomerContacts.DataGrid)
            m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), SelectedRowsProviderService)
        End Sub

#Region "WorkWithMode"

        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                ' Recomputing here replaces the title set in the constructor with one based on the
                ' new mode.
                SetSmartPartInfoInformation()
            End Set
        End Property
#End Region

#Region "FillMethod"

        ''' <summary>
        ''' Seteo un Metodo por Fill
        ''' </summary>
        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As System.Data.DataRow)
                m_FillByRow = Value
                ' The title text does not use the row; LoadDefault reads the row later, when the
                ' control loads.
                SetSmartPartInfoInformation()
            End Set
        End Property

#End Region

        Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property

        Private Sub SetSmartPartInfoInformation()
            ' ChooseMode gives the Select prefix, and every other mode gives the Workwith prefix.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.ChooseMode Then
                smartPartInfo1.Title = String.Format("{0} xContacts ", Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} xContacts ", Resources.Workwith)
            End If

            ' ShowMessage uses Description as the caption of its message box.
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

        Private Sub vwCustomerContactsUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The wiring is decided only here, so WorkWithMode must be set before load; changing
            ' it afterwards does not rewire the grid.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.ChooseMode Then
                AddHandler Me.userControlDataGridvwCustomerContacts.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler Me.userControlDataGridvwCustomerContacts.DataGrid.DoubleClickRow, _
                    AddressOf DataGrid_DoubleClickRow
            End If

            ' No delete, update or add-new is allowed. Users can still filter rows, group by
            ' dragging headers, and sort by a single column by clicking its header.
            Me.userControlDataGridvwCustomerContacts.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            Me.userControlDataGridvwCustomerContacts.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            Me.userControlDataGridvwCustomerContacts.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Me.userControlDataGridvwCustomerContacts.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            Me.userControlDataGridvwCustomerContacts.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            Me.userControlDataGridvwCustomerContacts.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle
            ' LoadDefault must run before the parameterSeted test, because it is what sets the
            ' flag.
            LoadDefault()
            ' Search First
            If parameterSeted Then
                ' The automatic first search pages its results; FillAll turns paging off only for
                ' its own call.
                Me.userControlDataGridvwCustomerContacts.DataGrid.FillByPage = True
                FillData()
            End If
        End Sub

        Private Sub LoadDefault()
            ' Clearing the boxes first leaves only the preset values in them.
            Me.textstrFirstName.Text = ""
            Me.textstrLastName.Text = ""
            Me.textstrCompanyName.Text = ""
            Me.textstrCompanyType.Text = ""


            Dim Title As String
            ' Each of the four blocks applies the same rule. The column must exist and hold a
            ' non-DBNull value. The value is then set through FormHelperClass using the column's
            ' DataType, the box and label are hidden so the user cannot change that filter, and
            ' the value is added to Title.
            If Not m_FillByRow Is Nothing Then
                Title = ""
                If m_FillByRow.Table.Columns.Contains("strFirstName") AndAlso Not m_FillByRow("strFirstName") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrFirstName, m_FillByRow("strFirstName").ToString, m_FillByRow.Table.Columns("strFirstName").DataType)
                    parameterSeted = True
                    Me.textstrFirstName.Visible = False
                    Me.label1strFirstName.Visible = False
                    ' Each value adds "," + value + " ". For example, Ann and Lee give ",Ann ,Lee
                    ' ", and Substring(1) below turns that into "Ann ,Lee ".
                    Title = Title + "," + m_FillByRow("strFirstName").ToString + " "
                End If
                If m_FillByRow.Table.Columns.Contains("strLastName") AndAlso Not m_FillByRow("strLastName") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrLastName, m_FillByRow("strLastName").ToString, m_FillByRow.Table.Columns("strLastName").DataType)
                    parameterSeted = True
                    Me.textstrLastName.Visible = False
                    Me.label1strLastName.Visible = False
                    Title = Title + "," + m_FillByRow("strLastName").ToString + " "
                End If
                If m_FillByRow.Table.Columns.Contains("strCompanyName") AndAlso Not m_FillByRow("strCompanyName") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrCompanyName, m_FillByRow("strCompanyName").ToString, m_FillByRow.Table.Columns("strCompanyName").DataType)
                    parameterSeted = True
                    Me.textstrCompanyName.Visible = False
                    Me.label1strCompanyName.Visible = False
                    Title = Title + "," + m_FillByRow("strCompanyName").ToString + " "
                End If
                If m_FillByRow.Table.Columns.Contains("strCompanyType") AndAlso Not m_FillByRow("strCompanyType") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(Me.textstrCompanyType, m_FillByRow("strCompanyType").ToString, m_FillByRow.Table.Columns("strCompanyType").DataType)
                    parameterSeted = True
                    Me.textstrCompanyType.Visible = False
                    Me.label1strCompanyType.Visible = False
                    Title = Title + "," + m_FillByRow("strCompanyType").ToString + " "
                End If

                ' Title is non-empty only when a value was appended, which keeps Substring(1) in
                ' range. This test uses the flag rather than Title.
                If parameterSeted Then
                    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.ChooseMode Then
                        Me.Text = Resources.Select + "vwCustomerContacts " + Resources.For + " " + Title.Substring(1)
                    Else
                        Me.Text = Resources.Workwith + "vwCustomerContacts " + Resources.For + " " + Title.Substring(1)
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' In choose mode this is wired to the grid's DoubleClick, so any double click on the grid
        ''' goes to SelectHandler. SelectHandler ignores it when there is no current row.
        ''' </summary>
        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub

        ''' <summary>
        ''' Consulta de Clientes
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                ' Box text is passed as-is, even when empty. Hidden preset boxes keep their
                ' values, so preset filters stay in effect.
                Me.userControlDataGridvwCustomerContacts.ParameterstrFirstName = Me.textstrFirstName.Text
                Me.userControlDataGridvwCustomerContacts.ParameterstrLastName = Me.textstrLastName.Text
                Me.userControlDataGridvwCustomerContacts.ParameterstrCompanyName = Me.textstrCompanyName.Text
                Me.userControlDataGridvwCustomerContacts.ParameterstrCompanyType = Me.textstrCompanyType.Text
                ' The fill must finish before the view's DataSet is handed to the work item below.
                Me.userControlDataGridvwCustomerContacts.Fill()

                ' The cast must match the mode: ChooseMode expects xContactsSelectionListWorkItem
                ' and other modes expect vwCustomerContactsWorkWithWorkItem. A mismatch raises
                ' InvalidCastException, which the Catch below does not handle.
                If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.ChooseMode Then
                    CType(Me.m_Controller.WorkItem, WorkItems.xContactsSelectionListWorkItem).DataSet = userControlDataGridvwCustomerContacts.DataView.Table.DataSet
                Else
                    CType(Me.m_Controller.WorkItem, WorkItems.vwCustomerContactsWorkWithWorkItem).DataSet = userControlDataGridvwCustomerContacts.DataView.Table.DataSet
                End If
            Catch qex As Deklarit.Exception
                ' Only Deklarit.Exception is caught and shown; any other exception propagates to
                ' the caller.
                ShowMessage(qex.Message)
            End Try
        End Sub


        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
            Dim numericEditor As UltraNumericEditor
            numericEditor = CType(sender, UltraNumericEditor)
            ' Selecting the whole content on entry lets typed input replace the old value instead
            ' of being inserted into it.
            numericEditor.SelectAll()
        End Sub

        ''' <summary>
        ''' Builds a detached row that is never added to its table. It holds the current filter text
        ''' under the same column names LoadDefault looks for.
        ''' </summary>
        Private Function GetParameterRow() As DataRow
            Dim parametersTable As DataTable = GetParameterDataTable()

            Dim newRow As DataRow
            newRow = parametersTable.NewRow()

            newRow("strFirstName") = Me.textstrFirstName.Text
            newRow("strLastName") = Me.textstrLastName.Text
            newRow("strCompanyName") = Me.textstrCompanyName.Text
            newRow("strCompanyType") = Me.textstrCompanyType.Text

            Return newRow
        End Function

        ''' <summary>
        ''' Shared, so callers can build compatible parameter rows without an instance; all four
        ''' columns are strings.
        ''' </summary>
        Public Shared Function GetParameterDataTable() As DataTable
            Dim table As DataTable = New DataTable("Parameters")

            Dim column As DataColumn
            'Atributos SmartParts Filter
            column = New DataColumn("strFirstName", GetType(System.String))
            table.Columns.Add(column)
            column = New DataColumn("strLastName", GetType(System.String))
            table.Columns.Add(column)
            column = New DataColumn("strCompanyName", GetType(System.String))
            table.Columns.Add(column)
            column = New DataColumn("strCompanyType", GetType(System.String))
            table.Columns.Add(column)
            Return table
        End Function

#Region "Grid"

        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        End Sub

        Private Sub DefaultAction()
        End Sub


#End Region


        Private Sub DataGrid_SetFocus()
            ' Guards against an empty grid before activating the first row.
            If Me.userControlDataGridvwCustomerContacts.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwCustomerContacts.DataGrid.Rows(0) Is Nothing Then
                Me.userControlDataGridvwCustomerContacts.DataGrid.Rows(0).Activate()
            End If
        End Sub

#Region "OnEvent"

        ' Método para recibir notificaciones de cambio de dato
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            ' Refills with whatever filter values are currently in the boxes, leaving FillByPage
            ' unchanged.
            FillData()
        End Sub

#End Region

#Region "Command"

        ''' <summary>
        ''' Traer todos los registros
        ''' </summary>
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
            ' Like the other commands, this does nothing unless the work item is active.
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                ' FillByPage is restored in Finally, so an exception that escapes FillData does
                ' not leave paging disabled.
                Dim oldFillByPage As Boolean = Me.userControlDataGridvwCustomerContacts.DataGrid.FillByPage
                Me.userControlDataGridvwCustomerContacts.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    Me.userControlDataGridvwCustomerContacts.DataGrid.FillByPage = oldFillByPage
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Refrescar los datos
        ''' </summary>
        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        ''' <summary>
        ''' Export Excel File
        ''' </summary>
        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                ' Using disposes the dialog whether or not the user confirms it.
                Using Xls As New SaveFileDialog
                Xls.DefaultExt = "xls"
                Xls.Filter = "Excel file (*.xls)|*.xls"

                If Xls.ShowDialog() = DialogResult.OK Then
                    Using ExcelExporter As New UltraGridExcelExporter
                    ExcelExporter.Export(Me.userControlDataGridvwCustomerContacts.DataGrid, Xls.FileName)
                    End Using
                    ' Process.Start opens the saved file with the application the shell associates
                    ' with its extension.
                    Process.Start(Xls.FileName)
                End If
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Visualizar Impresión
        ''' </summary>
        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
            ' The preview document is set up only on the first call and reused afterwards, and
            ' this runs even when the work item is inactive.
            If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
                ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                Me.ultraPrintPreviewDialog1.ShowDialog(Me)
            End If

        End Sub

        ''' <summary>
        ''' Seleccionar
        ''' </summary>
        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
            ' Continues only while the work item is active and the grid has a current row.
            If InValidState() Then
                ' A parent form must exist here.
                m_RowSelected = Me.CurrentDataRow
                ' Setting DialogResult closes a modal parent form, after which the caller reads
                ' SelectedRow. A missing parent form would throw here.
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

#End Region

        Private Sub DataGrid_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Not CurrentDataRow Is Nothing Then
            End If
        End Sub

        Private Function InValidState() As Boolean
            ' Both conditions must hold, so a selection never happens without a current row.
            Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
        End Function

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' An index of -1 means there is no current row.
                If Me.userControlDataGridvwCustomerContacts.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' The index is a position in the DataView, so the row it returns follows the
                    ' view's order.
                    Return Me.userControlDataGridvwCustomerContacts.DataView(Me.userControlDataGridvwCustomerContacts.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region

    End Class

End Namespace
