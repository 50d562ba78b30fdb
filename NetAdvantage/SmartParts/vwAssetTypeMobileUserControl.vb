' Shows asset type records in a read-only grid, filtered by a name and a description parameter,
' and lets the user either browse them or pick one row and close the hosting dialog. The host sets
' WorkWithMode, FillByRow and FillMethod, and the first two also rewrite the smart part title. On
' load, LoadDefault copies any non-null name and description from FillByRow into the filter boxes,
' hides those fields and sets parameterSeted, so the grid is filled at once, a page at a time.
' FillData passes the filter text to the grid control, fills it, and hands the resulting DataSet
' to the controller's work item, whose concrete type depends on the mode. The Refresh, FillAll,
' ExportExcel and Select commands act only while that work item is active, and Print only shows
' its preview then.
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports System.Resources
Imports System.CodeDom.Compiler
Imports Deklarit.Resources
Imports System.Diagnostics

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.Utility
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.EventTopics
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies

Imports NetAdvantage.WorkItems
Imports NetAdvantage.Services
Imports NetAdvantage.Controllers

Imports ZenlaRix

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport

#Region "vwAssetTypeMobileWorkWithUserControl"
Namespace SmartParts
    <SmartPart()> _
    Partial Public Class vwAssetTypeMobileUserControl
        Inherits UserControl
        Implements ISmartPartInfoProvider, IFilteredView

#Region "Component Designer"

        ''' <summary>
        ''' smartPartInfo1 and its provider are created here because the WorkWithMode and FillByRow
        ''' setters write to smartPartInfo1's title. Row activation is hooked and the label captions
        ''' are localized before the control is shown.
        ''' </summary>
        Public Sub New()
            InitializeComponent()
            ' The title and description start from localized "provider for" and "work with"
            ' prefixes. SetSmartPartInfoInformation replaces both as soon as the mode or the
            ' filter row is set.
            smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwAssetTypeMobileDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwAssetTypeMobileDescription)
            infoProvider = New SmartPartInfoProvider()
            infoProvider.Items.Add(smartPartInfo1)
            AddHandler userControlDataGridvwAssetTypeMobile.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
            Localize()
        End Sub

        Private Sub Localize()
            label1strAssetTypeName.Text = StringResources.vwAssetTypeMobilestrAssetTypeNameParameter
            label1strAssetTypeDescription.Text = StringResources.vwAssetTypeMobilestrAssetTypeDescriptionParameter
        End Sub

#End Region

#Region " Workwith Form "

        ' Form Members & Properties
#Region " Form Members & Properties "

        ''' <summary>
        ''' Decides the title text, which double-click event is hooked on load, and which work item
        ''' type FillData casts the controller's work item to.
        ''' </summary>
        Private m_WorkWithMode As WorkWithMode
        ''' <summary>
        ''' Written only by SelectHandler, so it stays Nothing until a row is chosen. The host reads
        ''' it through SelectedRow.
        ''' </summary>
        Private m_RowSelected As DataRow
        Private m_FillByMethod As String = ""
        ''' <summary>
        ''' An optional row whose strAssetTypeName and strAssetTypeDescription columns fix the
        ''' filter. Nothing leaves both filter boxes for the user to fill in.
        ''' </summary>
        Private m_FillByRow As DataRow

        Private infoProvider As SmartPartInfoProvider
        Private m_Controller As eaMobileNewAssetTypeController

        ''' <summary>
        ''' The title refresh depends only on the mode. The row itself is read later, when
        ''' LoadDefault runs during load, so it has to be set before the control loads to have any
        ''' effect.
        ''' </summary>
        Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As DataRow)
                m_FillByRow = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

#Region "Filter View"
        ''' <summary>
        ''' Set to True by LoadDefault when at least one filter value comes from FillByRow, which
        ''' makes the load fill the grid at once. It is never reset in this class.
        ''' </summary>
        Private parameterSeted As Boolean

        Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property
#End Region

#Region "Activate WorkWork"
        ''' <summary>
        ''' Delegates to the provider built in the constructor, which holds smartPartInfo1.
        ''' </summary>
        Public Overloads Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

        ''' <summary>
        ''' ObjectBuilder creates and injects a new controller when the control is built. Every
        ''' command handler and FillData dereference m_Controller, so they rely on this injection.
        ''' </summary>
        <CreateNew()> _
        Public Property Controller() As eaMobileNewAssetTypeController
            Set(ByVal Value As eaMobileNewAssetTypeController)
                m_Controller = Value
            End Set
            Get
                Return m_Controller
            End Get
        End Property

        ''' <summary>
        ''' Runs after injection, so m_Controller is already set. It registers a service over the
        ''' grid in the controller's work item, so other components can read the grid's selected
        ''' rows through ISelectedRowsProviderService.
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
            Dim SelectedRowsProviderService As New UltraGridSelectedRowsProviderService(Of vwAssetTypeMobileDataSet)(userControlDataGridvwAssetTypeMobile.DataGrid)
            m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), SelectedRowsProviderService)
        End Sub

#End Region

#End Region

#Region "Mode & Filter"
        Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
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
#End Region

        ''' <summary>
        ''' Chooses the Select or Workwith resource prefix. In Select mode the title is "&lt;Select
        ''' text&gt; eaMobileNewAssetType " and the description is set to the same string.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                smartPartInfo1.Title = String.Format("{0} eaMobileNewAssetType ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} eaMobileNewAssetType ", Deklarit.Resources.Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub


#Region " Form Load "

        ''' <summary>
        ''' In Select mode a double-click anywhere on the grid selects the current row and closes
        ''' the dialog; in every other mode only the row double-click event is hooked. The grid
        ''' blocks delete, update and add, but keeps row filtering, group-by and single-column
        ''' sorting.
        ''' </summary>
        Private Sub vwAssetTypeMobileUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                AddHandler userControlDataGridvwAssetTypeMobile.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler userControlDataGridvwAssetTypeMobile.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If
            userControlDataGridvwAssetTypeMobile.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            userControlDataGridvwAssetTypeMobile.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
            userControlDataGridvwAssetTypeMobile.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            userControlDataGridvwAssetTypeMobile.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            userControlDataGridvwAssetTypeMobile.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            userControlDataGridvwAssetTypeMobile.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle
            ' LoadDefault has to run before the parameterSeted check, because it is what sets the
            ' flag.
            LoadDefault()
            If parameterSeted Then
                ' Paged loading applies to this automatic fill. FillAll switches it off for a
                ' single full load.
                userControlDataGridvwAssetTypeMobile.DataGrid.FillByPage = True
                FillData()

            End If


        End Sub

#End Region

        ''' <summary>
        ''' Clears both filter boxes, then handles each column that FillByRow has and whose value is
        ''' not DBNull. It copies the value using the column's data type, hides the box and its
        ''' label so the fixed value cannot be edited, and appends ",value " to the caption text. A
        ''' column that is missing or DBNull leaves its box empty and visible.
        ''' </summary>
        Private Sub LoadDefault()
            textstrAssetTypeName.Text = ""
            textstrAssetTypeDescription.Text = ""
            If Not m_FillByRow Is Nothing Then
                Dim strInfoMsg As String = ""
                If m_FillByRow.Table.Columns.Contains("strAssetTypeName") AndAlso Not m_FillByRow.Item("strAssetTypeName") Is DBNull.Value Then
                    FormHelperClass.SetValue(textstrAssetTypeName, m_FillByRow.Item("strAssetTypeName").ToString(), m_FillByRow.Table.Columns("strAssetTypeName").DataType)
                    parameterSeted = True
                    textstrAssetTypeName.Visible = False
                    label1strAssetTypeName.Visible = False
                    strInfoMsg = strInfoMsg + "," & m_FillByRow.Item("strAssetTypeName").ToString & " "
                End If
                If m_FillByRow.Table.Columns.Contains("strAssetTypeDescription") AndAlso Not m_FillByRow.Item("strAssetTypeDescription") Is DBNull.Value Then
                    FormHelperClass.SetValue(textstrAssetTypeDescription, m_FillByRow.Item("strAssetTypeDescription").ToString(), m_FillByRow.Table.Columns("strAssetTypeDescription").DataType)
                    parameterSeted = True
                    textstrAssetTypeDescription.Visible = False
                    label1strAssetTypeDescription.Visible = False
                    strInfoMsg = strInfoMsg + "," & m_FillByRow.Item("strAssetTypeDescription").ToString & " "
                End If

                If parameterSeted Then

                    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                        ' Substring(1) drops the leading comma of the first value. With name
                        ' "Truck" and description "Heavy", strInfoMsg is ",Truck ,Heavy " and the title
                        ' ends "Truck ,Heavy ". This branch runs only when at least one value was
                        ' appended, so strInfoMsg is never empty here.
                        Me.Text = Deklarit.Resources.Resources.Select & "vwAssetTypeMobile " & Deklarit.Resources.Resources.For & " " & strInfoMsg.Substring(1)
                    Else
                        ' The same caption as the Select branch, built with the Workwith prefix.
                        Me.Text = Deklarit.Resources.Resources.Workwith & "vwAssetTypeMobile " & Deklarit.Resources.Resources.For & " " & strInfoMsg.Substring(1)
                    End If
                End If
            End If
        End Sub

#Region " Form Methods "

        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub

        ''' <summary>
        ''' The box texts become the grid's query parameters, so an empty box passes an empty
        ''' string. After the fill, the DataSet behind the grid's DataView goes to the work item,
        ''' which the cast expects to be the selection-list type in Select mode and the work-with
        ''' type otherwise. Only Deklarit.Exception is caught and shown; any other exception,
        ''' including a failed cast, propagates to the caller.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                userControlDataGridvwAssetTypeMobile.ParameterstrAssetTypeName = textstrAssetTypeName.Text
                userControlDataGridvwAssetTypeMobile.ParameterstrAssetTypeDescription = textstrAssetTypeDescription.Text

                userControlDataGridvwAssetTypeMobile.Fill()


                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    CType(m_Controller.WorkItem, eaMobileNewAssetTypeSelectionListWorkItem).DataSet = userControlDataGridvwAssetTypeMobile.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, vwAssetTypeMobileWorkWithWorkItem).DataSet = userControlDataGridvwAssetTypeMobile.DataView.Table.DataSet
                End If
            Catch exc As Deklarit.Exception
                ShowMessage(exc.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Uses the smart part description as the message box caption.
        ''' </summary>
        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region


#Region " Form Events "

        ''' <summary>
        ''' Selects the whole value on entry, so typing replaces it. The cast requires the sender to
        ''' be an UltraNumericEditor.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
            Dim neSender As UltraWinEditors.UltraNumericEditor = CType(sender, UltraWinEditors.UltraNumericEditor)
            neSender.SelectAll()
        End Sub

        ''' <summary>
        ''' NewRow builds the row with the parameter table's schema but does not add it to that
        ''' table, so the row stays detached. Its two columns hold the current filter texts.
        ''' </summary>
        Private Function GetParameterRow() As DataRow
            Dim myRow As DataRow
            Dim myDataTable As DataTable = GetParameterDataTable()
            myRow = myDataTable.NewRow()

            myRow("strAssetTypeName") = textstrAssetTypeName.Text

            myRow("strAssetTypeDescription") = textstrAssetTypeDescription.Text

            Return myRow
        End Function


        ''' <summary>
        ''' Shared, so callers can build a parameter row without an instance. Its two string column
        ''' names match the ones LoadDefault looks for in FillByRow.
        ''' </summary>
        Public Shared Function GetParameterDataTable() As DataTable
            Dim myDataTable As New DataTable("Parameters")

            Dim myDataColumn As New DataColumn("strAssetTypeName", GetType(String))
            myDataTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn("strAssetTypeDescription", GetType(String))
            myDataTable.Columns.Add(myDataColumn)

            Return myDataTable
        End Function


        Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)

        End Sub

        Private Sub DefaultAction()
        End Sub

        Private Sub DataGrid_SetFocus()
            If userControlDataGridvwAssetTypeMobile.DataGrid.Rows.Count > 0 AndAlso Not (userControlDataGridvwAssetTypeMobile.DataGrid.Rows(0) Is Nothing) Then
                userControlDataGridvwAssetTypeMobile.DataGrid.Rows(0).Activate()
            End If
        End Sub

        ''' <summary>
        ''' Matches an event signature that takes ComponentEventArgs. Unlike RefreshHandler, it
        ''' refills without checking the work item's status.
        ''' </summary>
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            FillData()
        End Sub

        ''' <summary>
        ''' Saves the paging flag and turns it off so FillData loads every row. The Finally block
        ''' restores the flag even if FillData throws.
        ''' </summary>
        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Dim fillByPage As Boolean = userControlDataGridvwAssetTypeMobile.DataGrid.FillByPage
                userControlDataGridvwAssetTypeMobile.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    userControlDataGridvwAssetTypeMobile.DataGrid.FillByPage = fillByPage
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Refills with the current filter and paging setting, only while the work item is active.
        ''' </summary>
        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        ''' <summary>
        ''' Writes the grid to the chosen file and then opens that file with its default handler.
        ''' Cancelling the dialog does nothing, and nothing happens while the work item is inactive.
        ''' </summary>
        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Using sfd As New SaveFileDialog()
                sfd.DefaultExt = "xls"
                sfd.Filter = "Excel file (*.xls)|*.xls"
                If sfd.ShowDialog() = DialogResult.OK Then
                    Using myExporter As New UltraGridExcelExporter
                    myExporter.Export(userControlDataGridvwAssetTypeMobile.DataGrid, sfd.FileName)
                    End Using
                    Process.Start(sfd.FileName)
                End If
                End Using

            End If
        End Sub

        ''' <summary>
        ''' On first use, binds the preview dialog to the grid print document with empty names. The
        ''' binding happens whatever the status, but the preview is shown only while the work item
        ''' is active.
        ''' </summary>
        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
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

        ''' <summary>
        ''' Records the current row and sets the parent form's DialogResult to OK, which closes a
        ''' modally shown form. The host then reads SelectedRow. ParentForm is dereferenced, so the
        ''' control must be hosted in a form.
        ''' </summary>
        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                m_RowSelected = CurrentDataRow
                ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
            If Not CurrentDataRow Is Nothing Then

            End If
        End Sub


        ''' <summary>
        ''' True only when the work item is active and the grid has a current row.
        ''' </summary>
        Private Function InValidState() As Boolean
            Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
        End Function

        ''' <summary>
        ''' A CurrentRowIndex of -1 means there is no current row. Any other index is looked up in
        ''' the DataView and returns its underlying DataRow, so an index of 2 gives the third row in
        ''' the view's order.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If userControlDataGridvwAssetTypeMobile.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    Return userControlDataGridvwAssetTypeMobile.DataView.Item(userControlDataGridvwAssetTypeMobile.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region

#End Region


    End Class
End Namespace
#End Region
