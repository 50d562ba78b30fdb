' A user control that wraps a grid of type Controls.eaMaintenanceDataGrid and offers it as a smart
' part with a title and a description. Its paging and fill properties keep no state of their own
' and read or write the grid held in the DataGrid property. The load handler works only outside
' design mode: it runs the column setup, then fills the grid when FillAtStartup is True. A shared
' helper builds grid value lists from a DataView.
Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Namespace SmartParts
''' <summary>
''' Summary description for UserControlDataGrid.
'''
''' It has a property called FillAtStartup. This will determine if the grid will try to fill
''' with data on the load event of the user control, by default this property is set to
''' True.
''' </summary>
Partial Public Class eaMaintenanceUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo 'Implements ISmartPartInfo

    ''' <summary>
    ''' Read only by the load handler; when False the grid stays empty until Fill is called.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    ''' <summary>
    ''' This default and the title below are returned through ISmartPartInfo until a setter replaces
    ''' them.
    ''' </summary>
    Private m_Description As String = "Work with eaMaintenance"
    Private m_Title As String = "Work with eaMaintenance"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Replacing the grid here redirects every forwarding property, and DataView and
    ''' CurrentDataRow, to the new instance.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As Controls.eaMaintenanceDataGrid
        Get
            Return Me.userControlDataGrideaMaintenance
        End Get
        Set(ByVal Value As Controls.eaMaintenanceDataGrid)
            Me.userControlDataGrideaMaintenance = Value
        End Set
    End Property

    <Description("True= Fill at Startup. False= Not Fill"), _
    Category("Deklarit Work With "), _
    DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    ''' <summary>
    ''' CurrentDataRow indexes this view with the grid's CurrentRowIndex, so both follow the same
    ''' row order.
    ''' </summary>
    <Browsable(False), Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' Nothing is stored locally, so the value lives in the grid and goes with it if DataGrid is
    ''' replaced.
    ''' </summary>
    <DefaultValue(True), Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    <DefaultValue(60), Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The type converter gives the designer its list of allowed fill method names.
    ''' </summary>
    <DefaultValue("Fill"), _
    TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), _
    Category("Deklarit Work With ")> _
    Public Overridable Property FillMethod() As String
        Get
            Return Me.DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.FillMethod = Value
        End Set
    End Property

    <Category("Deklarit Work With ")> _
    Public Overridable Property FillByMaintenanceOccursIDMaintenanceOccursID() As Long
        Get
            Return Me.DataGrid.FillByMaintenanceOccursIDMaintenanceOccursID
        End Get
        Set(ByVal Value As Long)
            Me.DataGrid.FillByMaintenanceOccursIDMaintenanceOccursID = Value
        End Set
    End Property

    Private Sub eaMaintenanceUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skips setup and data filling while the control is hosted in the designer.
        If Not Me.DesignMode Then

            SetComboBoxColumnProperties(True) 'modify layout and columns width.

            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Unlike the load handler, this ignores FillAtStartup and DesignMode and passes False for the
    ''' width flag.
    ''' </summary>
    Public Sub Fill()
        'Configure comboboxes editors
        SetComboBoxColumnProperties(False)
        'Fill data
        Me.DataGrid.Fill()
    End Sub

    'Configuring comboboxcolumns editor
    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

    End Sub


    ''' <summary>
    ''' Adds a value list of id/name pairs under valueListName. With an existing list of 3 items and
    ''' 5 rows in dataList, the list is removed, recreated and filled with 5 items. With 5 items and
    ''' 5 rows it is kept unchanged.
    ''' </summary>
    Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)
        Dim valueList As Infragistics.Win.ValueList = Nothing
        Dim reload As Boolean = dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count

        If reload Then
            dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
            valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If

        ' After a reload the list already exists, so this only creates a list that was absent on
        ' entry.
        If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
            valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If

        ' Nothing here means an existing list was kept, so items are added only to fresh lists and
        ' never duplicated.
        If Not valueList Is Nothing Then
            For Each rowView As System.Data.DataRowView In dataList
                Dim row As DataRow = rowView.Row
                Dim valueListItem As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
                ' Id and Name are column names. The id becomes the stored value and the name the
                ' shown text. A column that is missing makes the row lookup throw.
                valueListItem.DataValue = row(Id)
                valueListItem.DisplayText = row(Name).ToString
                valueList.ValueListItems.Add(valueListItem)
            Next

            ' The Tag keeps the source DataView with the list.
            valueList.Tag = dataList
        End If
    End Sub


    Private Sub eaMaintenanceUserDataGrid_InitializeRow(ByVal sender As Object, _
                    ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub




    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is current, and Nothing is returned instead of
            ' indexing the view.
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The row is taken from the DataView, so the index follows the view's order rather
                ' than the table's.
                Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property


#Region "ISmartPartInfo Implementation"
    ''' <summary>
    ''' Returns a task-oriented description for this view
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
    ''' Returns a task-oriented title for this view
    ''' </summary>
    Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property

#End Region

End Class
End Namespace
