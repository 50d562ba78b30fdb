' Hosts an eaMobileCheckOutDataGrid inside a user control that can be shown as a Composite UI
' smart part. Its paging and fill settings are exposed as the control's own designer properties,
' and each one reads and writes straight through to the inner grid. At load time, outside the
' designer, it prepares combo box columns with widths and fills the grid when FillAtStartup is
' True. The public Fill repeats that preparation without widths and then fills again. A shared
' helper builds or rebuilds named Infragistics value lists from a DataView, and Title and
' Description supply the workspace caption text.
Namespace SmartParts
Public Partial Class eaMobileCheckOutUserDataGrid 
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Private components As System.ComponentModel.IContainer = Nothing
    ''' <summary>
    ''' Only the Load handler reads this, so changing it after the control has loaded neither
    ''' triggers nor cancels a fill.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    Private m_Description As String = "Work with eaMobileCheckOut"
    Private m_Title As String = "Work with eaMobileCheckOut"
    
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Every forwarding property below goes through this property, so assigning a different grid
    ''' redirects all of them to the new instance.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaMobileCheckOutDataGrid
        Get
            Return userControlDataGrideaMobileCheckOut
        End Get
        Set(ByVal value As NetAdvantage.Controls.eaMobileCheckOutDataGrid)
            userControlDataGrideaMobileCheckOut = value
        End Set
    End Property
    <ComponentModel.DefaultValue(True), ComponentModel.Category("Deklarit Work With "), ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal value As Boolean)
            m_FillAtStartup = value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return DataGrid.DataView
        End Get
    End Property
    <ComponentModel.DefaultValue(True), ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal value As Boolean)
            DataGrid.FillByPage = value
        End Set
    End Property
    <ComponentModel.Category("Deklarit Work With "), ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal value As Integer)
            DataGrid.PageSize = value
        End Set
    End Property
    ''' <summary>
    ''' The type converter lets the designer offer the grid's fill method names as choices, and the
    ''' chosen string is passed to the grid unchanged.
    ''' </summary>
    <ComponentModel.TypeConverterAttribute(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), ComponentModel.DefaultValue("Fill"), ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillMethod() As String
        Get
            Return DataGrid.FillMethod
        End Get
        Set(ByVal value As String)
            DataGrid.FillMethod = value
        End Set
    End Property
    <ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByContactIDContactID() As Long
        Get
            Return DataGrid.FillByContactIDContactID
        End Get
        Set(ByVal value As Long)
            DataGrid.FillByContactIDContactID = value
        End Set
    End Property

    Private Sub eaMobileCheckOutUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' DesignMode is checked so the designer surface never loads data, and columns are prepared
        ' and rows filled only at run time.
        If Not Me.DesignMode Then
            SetComboBoxColumnProperties(True)

            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If

    End Sub

    Public Sub Fill()
        ' This passes False for setColumnsWidth, where the Load handler passes True.
        SetComboBoxColumnProperties(False)
        DataGrid.Fill()
    End Sub

    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)
    End Sub

    ''' <summary>
    ''' Value lists are handled in three cases. A list whose item count differs from dataList.Count
    ''' is removed and recreated, a missing list is created, and an existing list with a matching
    ''' count is kept untouched. For example, an existing list of 5 items against a 7-row view is
    ''' rebuilt with 7 items, while 7 against 7 is reused as is.
    ''' </summary>
    Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)

        Dim valueListContent As Infragistics.Win.ValueList = Nothing

        'Zoom Out could be defined
        If DirectCast(dataGrid1, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.ValueLists.Exists(valueListName) AndAlso DirectCast(dataGrid1, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
            'Remove the list because it was changed
            DirectCast(dataGrid1, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.ValueLists.Remove(valueListName)
            'Create it again
            valueListContent = DirectCast(dataGrid1, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.ValueLists.Add(valueListName)
        End If

        'Zoom in and out could be defined
        If Not (DirectCast(dataGrid1, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.ValueLists.Exists(valueListName)) Then
            ' The rebuild above leaves the list in place, so this branch adds a list only when the
            ' name was never present, and a list is never added twice.
            valueListContent = DirectCast(dataGrid1, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.ValueLists.Add(valueListName)
        End If

        ' valueListContent stays Nothing only in the matching-count case, which skips filling so
        ' the existing items are not duplicated.
        If Not IsNothing(valueListContent) Then
            'Fill the list
            For Each rowView As System.Data.DataRowView In dataList
                Dim dataRow As System.Data.DataRow
                dataRow = rowView.Row
                Dim valueListItemToAdd As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
                ' Id and Name are column names in the view's rows, so each item stores the raw Id
                ' value while the grid shows the Name text.
                valueListItemToAdd.DataValue = dataRow(Id)
                valueListItemToAdd.DisplayText = dataRow(Name).ToString()
                valueListContent.ValueListItems.Add(valueListItemToAdd)
            Next
            ' The Tag keeps a reference to the source view alongside the items built from it.
            valueListContent.Tag = dataList
        End If

    End Sub

    Private Sub eaMobileCheckOutUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is current and yields Nothing. Any other value
            ' is used as a position in DataView, so it must follow the view's current sort and
            ' filter order.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView.Item(DataGrid.CurrentRowIndex).Row
            End If
        End Get

    End Property

    ''' <summary>
    ''' Defines the description of the UserControl shown as a workspace.
    ''' </summary>    
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    ''' <summary>
    '''  Defines the title of the UserControl shown as a workspace.   
    ''' </summary>    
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
