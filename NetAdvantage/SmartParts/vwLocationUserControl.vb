' Lists location records in a grid filtered by a site id and a location name, and serves either as
' a browse view or as a selection list that returns one row. The host sets WorkWithMode and
' FillByRow; these choose the title and may prefill and hide the filter boxes. The load routine
' then makes the grid read-only and fills it straight away only if a prefilled value was applied.
' FillData copies the filter boxes into the grid's parameters, fills the grid, and hands the
' resulting DataSet to the controller's work item, whose expected type depends on the mode. The
' command handlers act only while that work item is active; Select stores the current row for
' SelectedRow and closes the parent form with OK.
Imports NetAdvantage.Utilities
Imports NetAdvantage.Controllers
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Windows.Forms
Imports NetAdvantage.WorkItems

Namespace SmartParts
#Region "IFilteredView Interface Members"
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class vwLocationUserControl
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

#End Region

#Region "Private Attributes"
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Row picked by SelectHandler; stays Nothing until a selection succeeds.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Optional row whose intSiteID and strLocationName values, when present and not DBNull, become
    ''' fixed filter values.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    Private m_Controller As eaLocationController
    ''' <summary>
    ''' Set to True by LoadDefault once any value from m_FillByRow is applied; it is never reset
    ''' here.
    ''' </summary>
    Private parameterSeted As Boolean

#End Region

#Region "Constructor"
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Title and Description built here are replaced by SetSmartPartInfoInformation whenever
        ' the mode or fill row is set.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwLocationDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwLocationDescription)
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler userControlDataGridvwLocation.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()

        Localize()


    End Sub

    Private Sub Localize()
        label1intSiteID.Text = StringResources.vwLocationintSiteIDParameter
        label1strLocationName.Text = StringResources.vwLocationstrLocationNameParameter
    End Sub
#End Region

#Region "ISmartPartInfoProvider Implementation"

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "ISelectedRowProvider Implementation"
    ''' <summary>
    ''' The CreateNew attribute has ObjectBuilder create a new controller and inject it through this
    ''' setter.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As eaLocationController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaLocationController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs through the OnBuiltUp builder strategy and dereferences m_Controller, so the controller
    ''' must already be injected. Other parts of the work item can then read the grid's selected
    ''' rows through the registered service.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim provider As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwLocationDataSet)(userControlDataGridvwLocation.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), provider)
    End Sub
#End Region

#Region "IFilteredView members"
    ''' <summary>
    ''' Setting the mode rebuilds the title at once, so the caption matches Selection or Work With
    ''' before the control is shown.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property


    ''' <summary>
    ''' In Selection mode the title becomes the Select resource followed by " eaLocation "; any
    ''' other mode uses the Workwith resource. Description is kept equal to Title.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            smartPartInfo1.Title = String.Format("{0} eaLocation ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaLocation ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub
#End Region

#Region "Form Functionality"
    ''' <summary>
    ''' In Selection mode a double click on the grid selects the current row; otherwise double
    ''' clicks go to an empty row handler.
    ''' </summary>
    Private Sub vwLocationUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Si fue llamada por Seleccionar
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            'Invoca la acción por default Select
            AddHandler userControlDataGridvwLocation.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwLocation.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is view-only, with no delete, update or add-new, but users may still filter
        ' rows.
        userControlDataGridvwLocation.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridvwLocation.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridvwLocation.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        userControlDataGridvwLocation.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        ' OutlookGroupBy lets users group rows by dragging column headers, and SortMulti allows
        ' sorting on several columns.
        userControlDataGridvwLocation.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        userControlDataGridvwLocation.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortMulti

        Me.LoadDefault()


        ' Fills automatically only when LoadDefault applied a value from FillByRow; otherwise the
        ' grid stays empty until a Refresh or FillAll command.
        If parameterSeted Then
            userControlDataGridvwLocation.DataGrid.FillByPage = True
            Me.FillData()
        End If

    End Sub

    ''' <summary>
    ''' Resets the filters to 0 and an empty name, then overrides each one found in m_FillByRow and
    ''' hides it, so a fixed filter can't be edited.
    ''' </summary>
    Private Sub LoadDefault()


        textintSiteID.Text = "0"
        textstrLocationName.Text = ""


        If Not m_FillByRow Is Nothing Then
            Dim ParameterComments As String = ""

            ' A missing column or a DBNull value leaves that filter at its default and visible.
            If m_FillByRow.Table.Columns.Contains("intSiteID") AndAlso _
                Not m_FillByRow.Item("intSiteID") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(textintSiteID, m_FillByRow.Item("intSiteID").ToString, m_FillByRow.Table.Columns("intSiteID").DataType)
                    parameterSeted = True
                    textintSiteID.Visible = False
                    label1intSiteID.Visible = False
                    ParameterComments &= "," & m_FillByRow.Item("intSiteID").ToString & " "
            End If

            If m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso _
                Not m_FillByRow.Item("strLocationName") Is System.DBNull.Value Then
                    FormHelperClass.SetValue(textstrLocationName, m_FillByRow.Item("strLocationName").ToString, m_FillByRow.Table.Columns("strLocationName").DataType)
                    parameterSeted = True
                    textstrLocationName.Visible = False
                    label1strLocationName.Visible = False
                    ParameterComments &= "," & m_FillByRow.Item("strLocationName").ToString & " "
            End If

            ' ParameterComments starts with a comma, which Substring(1) drops. Example: intSiteID
            ' 5 and name "Dock" give ",5 ,Dock ", so the caption ends in "5 ,Dock ".
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                    Me.Text = Deklarit.Resources.Resources.Select & "vwLocation " & Deklarit.Resources.Resources.For & " " & ParameterComments.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & "vwLocation " & Deklarit.Resources.Resources.For & " " & ParameterComments.Substring(1)
                End If
            End If

        End If


    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Only Deklarit.Exception is caught and shown in a message box; other exceptions leave the
    ''' method.
    ''' </summary>
    Public Overridable Sub FillData()

        Try

            ' The numeric editor's value is parsed with the current culture before it is passed to
            ' the grid.
            userControlDataGridvwLocation.ParameterintSiteID = Integer.Parse(textintSiteID.Value.ToString(), System.Globalization.CultureInfo.CurrentCulture)
            userControlDataGridvwLocation.ParameterstrLocationName = textstrLocationName.Text
            userControlDataGridvwLocation.Fill()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                ' The DataSet goes to the work item type that matches the mode, so CType throws if
                ' the controller's work item is of the other type.
                CType(Me.m_Controller.WorkItem, eaLocationSelectionListWorkItem).DataSet = userControlDataGridvwLocation.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, vwLocationWorkWithWorkItem).DataSet = userControlDataGridvwLocation.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Handler for any UltraNumericEditor: selecting all text on entry makes typing replace the
    ''' whole value.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim numericEdit As UltraWinEditors.UltraNumericEditor

        numericEdit = CType(sender, UltraWinEditors.UltraNumericEditor)
        numericEdit.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a row from the current filter values. NewRow does not add the row to its table, so
    ''' the caller gets a detached row.
    ''' </summary>
    Private Function GetParameterRow() As DataRow

        Dim drParameters As DataRow
        Dim dtParameters As DataTable = GetParameterDataTable()

        drParameters = dtParameters.NewRow

        drParameters("intSiteID") = Integer.Parse(textintSiteID.Value.ToString(), System.Globalization.CultureInfo.CurrentCulture)
        drParameters("strLocationName") = textstrLocationName.Text


        Return drParameters
    End Function
    ''' <summary>
    ''' Shared schema with one Int32 and one String column, named like the columns LoadDefault reads
    ''' from FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim column As DataColumn
        Dim returnTable As New DataTable("Parameters")

        column = New DataColumn("intSiteID", GetType(System.Int32))
        returnTable.Columns.Add(column)
        column = New DataColumn("strLocationName", GetType(System.String))
        returnTable.Columns.Add(column)

        Return returnTable

    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    End Sub

    Private Sub DefaultAction()

    End Sub

    ''' <summary>
    ''' Activates the first grid row when there is at least one.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwLocation.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwLocation.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwLocation.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Signature matches a component event, so a work item event can re-run the fill with the
    ''' current filter values.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        Me.FillData()
    End Sub


#End Region

#Region "CommandHandler"

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Paging is turned off only for this fill; the Finally block restores the earlier
            ' setting even if FillData throws.
            Dim bPaging As Boolean = userControlDataGridvwLocation.DataGrid.FillByPage

            userControlDataGridvwLocation.DataGrid.FillByPage = False
            Try
                Me.FillData()

            Finally
                userControlDataGridvwLocation.DataGrid.FillByPage = bPaging
            End Try

        End If
    End Sub

      <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' The dialog and the exporter are disposed when their Using blocks end; the chosen
            ' file is then opened with its default associated application.
            Using dgdExcel As New Windows.Forms.SaveFileDialog
            dgdExcel.DefaultExt = "xls"
            dgdExcel.Filter = "Excel file (*.xls)|*.xls"
            If dgdExcel.ShowDialog = Windows.Forms.DialogResult.OK Then
                Using UltraGridExcelExporter As New UltraGridExcelExporter
                UltraGridExcelExporter.Export(userControlDataGridvwLocation.DataGrid, dgdExcel.FileName)
                End Using
                Process.Start(dgdExcel.FileName)
            End If
            End Using
        End If
    End Sub


    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The print document is attached to the preview dialog on the first Print only; this runs
        ' even when the work item is inactive.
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

     <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The row is stored only when the work item is active and the grid has a current row.
        ' Setting DialogResult on a modally shown parent form closes it with OK.
        If InValidState() Then

            m_RowSelected = CurrentDataRow
            CType(Me.ParentForm, Form).DialogResult = System.Windows.Forms.DialogResult.OK

        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then

        End If
    End Sub

    ''' <summary>
    ''' True only when the work item is active and a current row exists.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) AndAlso (Not CurrentDataRow Is Nothing)
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' CurrentRowIndex -1 means no current row; any other index is used as a position in
            ' the grid's DataView, and the DataRow behind it is returned.
            Dim rowIndex As Integer = userControlDataGridvwLocation.DataGrid.CurrentRowIndex

            If rowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridvwLocation.DataView.Item(rowIndex).Row
            End If
        End Get
    End Property
#End Region
End Class
End Namespace
