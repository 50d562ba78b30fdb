' A user control that wraps an eaMobileMaintenanceDataGrid and presents it as a smart part with a
' title and description. Nearly every public property forwards to the inner grid, so paging, the
' fill method and the fill parameters live on that grid and not on this control. The load handler
' runs only outside design mode: it prepares combo box columns with widths and then fills the grid
' if FillAtStartup is set. The public Fill repeats the combo preparation without widths and then
' refills. CreateValueList builds grid value lists from a DataView, and CurrentDataRow maps the
' grid's current index into the same DataView.
Imports System.ComponentModel

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinPrintPreviewDialog

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WinForms
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.EventBroker

Imports Deklarit.Controls
Imports Deklarit.Resources
Imports Deklarit.Win.Helper
Imports Deklarit.Data

Imports NetAdvantage.SmartParts
Imports NetAdvantage.Controls

Namespace SmartParts
Partial Public Class eaMobileMaintenanceUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfo

    'The System Smart Parts Infrastructure doesn't work if there isn't empty constructor
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' Starts as True to match the DefaultValue attribute on FillAtStartup, so a control left at
    ''' its default fills on load.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with eaMobileMaintenance"
    ''' <summary>
    ''' Description and Title both start with the same text but are stored separately, so setting
    ''' one leaves the other unchanged.
    ''' </summary>
    Public Property Description() As String Implements ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property
    Private m_Title As String = "Work with eaMobileMaintenance"
    Public Property Title() As String Implements ISmartPartInfo.Title
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property browser. Assigning a different grid redirects every forwarding
    ''' property below to that grid.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaMobileMaintenanceDataGrid
        Get
            Return userControlDataGrideaMobileMaintenance
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaMobileMaintenanceDataGrid)
            userControlDataGrideaMobileMaintenance = Value
        End Set
    End Property

    <Category("Deklarit Work With ")> _
    <Description("True= Fill at Startup. False= Not Fill")> _
    <DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property

    <Category("Deklarit Work With ")> _
    <Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As DataView
        Get
            ' Returns the inner grid's own view, so CurrentDataRow indexes exactly the rows the
            ' grid uses.
            Return DataGrid.DataView
        End Get
    End Property

    <Category("Deklarit Work With ")> _
    <DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            ' FillByPage, PageSize, FillMethod and both ID properties keep no state here; each get
            ' and set goes straight to the inner grid.
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    <Category("Deklarit Work With ")> _
    <DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    <Category("Deklarit Work With ")> _
    <TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    <DefaultValue("Fill")> _
    Public Overridable Property FillMethod() As String
        Get
            Return Me.DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.FillMethod = Value
        End Set
    End Property

        <Category("Deklarit Work With ")> _
         Public Overridable Property FillByContactIDContactID() As Long
            Get
                Return Me.DataGrid.FillByContactIDContactID
            End Get
            Set(ByVal Value As Long)
                Me.DataGrid.FillByContactIDContactID = Value
            End Set
        End Property

        <Category("Deklarit Work With ")> _
         Public Overridable Property FillByConditionIDConditionID() As Long
            Get
                Return Me.DataGrid.FillByConditionIDConditionID
            End Get
            Set(ByVal Value As Long)
                Me.DataGrid.FillByConditionIDConditionID = Value
            End Set
        End Property

    Private Sub eaMobileMaintenanceUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skipping this block in design mode keeps the designer from running value list setup or
        ' querying data.
        If Not Me.DesignMode Then

            ' Passes True here and False from Fill, so any column width handling happens only on
            ' the first load.
            SetComboBoxColumnProperties(True)

            If Me.FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub

    Public Sub Fill()
        ' Value lists are prepared again before every manual fill, not only at startup.
        SetComboBoxColumnProperties(False)
        DataGrid.Fill()
    End Sub

#Region "Combobox value lists"

    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)
    End Sub

    Private Shared Sub CreateValueList(ByVal dataGrid1 As UltraGrid, ByVal valueListName As String, ByVal dataList As DataView, ByVal Id As String, ByVal Name As String)
        ' vl stays Nothing when a list with this name and the same item count already exists, so
        ' that list is reused and not refilled.
        Dim vl As Infragistics.Win.ValueList = Nothing

        'First remove the columns with that value lists if it has different counts
        If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
            dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
            vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If

        ' Handles the first call for a name, when no list exists yet.
        If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
            vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If

        If vl IsNot Nothing Then
            For Each dataRowView As DataRowView In dataList
                Dim row As DataRow = dataRowView.Row
                Dim item As New ValueListItem
                ' Id supplies the stored value and Name supplies the shown text. A DBNull name
                ' becomes an empty display text through ToString.
                item.DataValue = row(Id)
                item.DisplayText = row(Name).ToString
                vl.ValueListItems.Add(item)
            Next
            ' The source view is kept on the list's Tag, tying each list to the data it was built
            ' from.
            vl.Tag = dataList
        End If
    End Sub

#End Region

#Region "Row properties"
    'Here we can set properties of a row when is populated
    Private Sub eaMobileMaintenanceUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
    End Sub
#End Region

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A value of -1 means no row is current, and callers get Nothing. Otherwise the index
            ' is applied to DataView, which assumes the grid's row positions follow the view's
            ' order.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return DataView(DataGrid.CurrentRowIndex).Row
        End Get
    End Property

End Class
End Namespace
