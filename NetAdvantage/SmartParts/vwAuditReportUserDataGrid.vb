' Wraps the generated vwAuditReport grid control in a user control that forwards paging settings
' and the data view to the inner grid, and exposes its own title and description as smart part
' info. On Load, outside design mode, it prepares the combo-box columns and fills the grid when
' FillAtStartup is True. Fill repeats the preparation without setting column widths and then
' refills. A shared helper builds or rebuilds a named value list on an UltraGrid from a DataView.
Namespace SmartParts
Public Class vwAuditReportUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo ' ** Smart part info provider may not be needed here ** '


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' With the default True, the inner grid fills itself during Load; False leaves it empty until
    ''' Fill is called.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' Together with m_Title, these are the starting values served through ISmartPartInfo and
    ''' changed only by the Description and Title setters.
    ''' </summary>
    Private m_Description As String = "Work with vwAuditReport"
    Private m_Title As String = "Work with vwAuditReport"

    ''' <summary>
    ''' Hidden from the property browser. The setter replaces the field that every other member
    ''' reads through DataGrid, so paging, the data view and filling all follow the new grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwAuditReportDataGrid
        Get
            Return userControlDataGridvwAuditReport
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwAuditReportDataGrid)
            Me.userControlDataGridvwAuditReport = Value
        End Set
    End Property

    <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView

        Get
            ' Comes straight from the inner grid, so it reflects that grid's latest fill.
            Return Me.DataGrid.DataView
        End Get
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' 60% is the Integer literal 60. DefaultValue only tells the designer which value counts as
    ''' the default; the actual size is stored on the inner grid.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60%)> _
    Public Overridable Property PageSize() As Int32
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Int32)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    Private Sub vwAuditReportUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            ' At startup the column widths are set as well; Fill calls the same method with False
            ' so that later refills leave the widths alone.
            SetComboBoxColumnProperties(True)
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If

        End If
    End Sub
    Public Sub Fill()
        SetComboBoxColumnProperties(False)
        Me.DataGrid.Fill()
    End Sub
    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

    End Sub


    ''' <summary>
    ''' Id and Name are the column names used for each item's value and its display text. The list
    ''' is rebuilt when the existing one has a different item count than dataList; for example, 5
    ''' items against 7 view rows causes removal, re-adding and filling with 7 items. When the
    ''' counts match, valueList stays Nothing and the existing list is kept as it is.
    ''' </summary>
    Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)
        Dim valueList As Infragistics.Win.ValueList = Nothing

        If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists.Item(valueListName).ValueListItems.Count <> dataList.Count Then
            dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
            valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If
        ' After the removal and re-add above, the list exists again, so this branch only runs for
        ' a name that was absent from the start.
        If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
            valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If
        If Not valueList Is Nothing Then
            Dim rowView As System.Data.DataRowView
            For Each rowView In dataList
                Dim row As System.Data.DataRow = rowView.Row
                Dim valueListItem As New Infragistics.Win.ValueListItem
                ' Fill Value List
                valueListItem.DataValue = row.Item(Id)
                valueListItem.DisplayText = row.Item(Name).ToString()
                valueList.ValueListItems.Add(valueListItem)
            Next
            ' Tag keeps the source view with the list.
            valueList.Tag = dataList
        End If

    End Sub

    Private Sub vwAuditReportUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub
#Region "Private Members"
    ''' <summary>
    ''' Uses the same -1 rule as the host control: -1 means no current row, otherwise the index
    ''' selects a row in DataView.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then Return Nothing
            Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#End Region


    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property
End Class
End Namespace
