Option Strict On
Option Explicit On

Namespace SmartParts

    Partial Public Class vwMaintenanceUserDataGrid
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call

        End Sub

        ''' <summary>
        ''' Defaults to True to match the DefaultValue(True) on FillAtStartup; the Load handler is
        ''' the only place that reads it, so changing it after the control has loaded has no effect.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        ''' <summary>
        ''' Default text returned through ISmartPartInfo.Description until a caller sets another
        ''' value.
        ''' </summary>
        Private m_Description As String = "Work with vwMaintenance"
        Private m_Title As String = "Work with vwMaintenance"

        ''' <summary>
        ''' Every pass-through property below (DataView, FillByPage, PageSize,
        ''' ParameterintMaintenanceID) reads DataGrid on each call, so assigning a new grid here
        ''' redirects all of them at once.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.vwMaintenanceDataGrid
            Get
                Return userControlDataGridvwMaintenance
            End Get
            Set(ByVal Value As NetAdvantage.Controls.vwMaintenanceDataGrid)
                userControlDataGridvwMaintenance = Value
            End Set
        End Property

        <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.Browsable(False)> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                ' Nothing is cached here; the view always comes from whichever grid DataGrid
                ' currently holds, and CurrentDataRow indexes into it.
                Return DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' The value lives on the grid, not in this control; the DefaultValue attribute only guides
        ''' the designer and does not set the grid's value.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' Forwarded to the grid; the DefaultValue(60) is a designer hint, so the grid's own value
        ''' is what takes effect.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored on the grid rather than in this control, so it stays with the grid if DataGrid is
        ''' replaced.
        ''' </summary>
        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterintMaintenanceID() As Integer
            Get
                Return DataGrid.ParameterintMaintenanceID
            End Get
            Set(ByVal Value As Integer)
                DataGrid.ParameterintMaintenanceID = Value
            End Set
        End Property

        Private Sub vwMaintenanceUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Skipped in design mode so the designer never tries to load data.
            If Not Me.DesignMode Then

                ' Only the startup path passes True, so column widths are applied once here and
                ' left alone on later refills.
                Me.SetComboBoxColumnProperties(True)

                If FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Fills regardless of FillAtStartup, passing False so any widths the user has changed are
        ''' kept.
        ''' </summary>
        Public Sub Fill()
            Me.SetComboBoxColumnProperties(False)
            DataGrid.Fill()
        End Sub

        Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

        End Sub

        ''' <summary>
        ''' Builds a named value list on the grid layout from a DataView, using the Id column as
        ''' stored value and the Name column as display text.
        ''' </summary>
        Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)
            Dim valueList As Infragistics.Win.ValueList = Nothing
            Dim rowView As System.Data.DataRowView
            Dim dataRow As System.Data.DataRow
            Dim valueListItem As Infragistics.Win.ValueListItem
            If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                ' A list whose item count differs from the view's row count is dropped and
                ' rebuilt: with 5 items and 7 rows it is removed, re-added empty and refilled with
                ' 7. With matching counts it is left as is and valueList stays Nothing.
                If dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
                    dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
                    valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
                End If
            End If
            ' Reached with a missing list only when none existed on entry, because the branch
            ' above re-adds any list it removes.
            If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If
            ' Nothing here means an existing list with a matching count was kept, so no items are
            ' added.
            If Not valueList Is Nothing Then
                For Each rowView In dataList
                    dataRow = rowView.Row
                    valueListItem = New Infragistics.Win.ValueListItem
                    valueListItem.DataValue = dataRow(Id)
                    valueListItem.DisplayText = dataRow(Name).ToString
                    valueList.ValueListItems.Add(valueListItem)
                Next
                ' Keeps the source view with the list so it can be reached from the value list
                ' later.
                valueList.Tag = dataList
            End If
        End Sub

        Private Sub vwMaintenanceUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                ' A CurrentRowIndex of -1 means no row is current, so Nothing is returned instead
                ' of indexing the view.
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                ' Treats the grid's current index as a position in DataView, so the two must share
                ' the same order.
                Return DataView(DataGrid.CurrentRowIndex).Row
            End Get
        End Property

        ''' <summary>
        ''' ISmartPartInfo member backed by m_Description.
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
        ''' ISmartPartInfo member backed by m_Title.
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
