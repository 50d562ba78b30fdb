' Wraps a transaction data grid as a smart part. Its designer-visible properties for paging, fill
' method and filter keys read and write straight through to the inner grid, while Title and
' Description satisfy ISmartPartInfo. When not in design mode, the load handler sets up combo box
' columns and then fills the grid if FillAtStartup is true, and Fill repeats that sequence on
' demand. A shared helper builds grid value lists from a data view, and CurrentDataRow maps the
' grid's current index to a row of that grid's data view.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI.SmartParts

Namespace SmartParts
    Partial Public Class eaTransactionUserDataGrid
        Implements ISmartPartInfo

        #Region " Fill at Startup"

            ''' <summary>
            ''' Defaults to True, so the grid loads data as soon as the control loads at run time
            ''' unless a host clears this first.
            ''' </summary>
            Private m_FillAtStartup As Boolean = True
            <DefaultValue(True), Description("True= Fill at Startup. False= Not Fill"), Category("Deklarit Work With ")> Public Overridable Property FillAtStartup() As Boolean
            Get
                Return Me.m_FillAtStartup
            End Get

            Set(ByVal Value As Boolean)
                Me.m_FillAtStartup = Value
            End Set
        End Property


        #End Region


        Public Sub New()
            MyBase.New()

            Me.InitializeComponent()

        End Sub

        Private m_Description As String = "Work with eaTransaction"
        Public Property Description() As String Implements ISmartPartInfo.Description
            Get
                Return m_Description
            End Get

            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property

        Private m_Title As String = "Work with eaTransaction"
        Public Property Title() As String Implements ISmartPartInfo.Title
            Get
                Return m_Title
            End Get

            Set(ByVal Value As String)
                m_Title = Value
            End Set
        End Property

        ''' <summary>
        ''' Hands out the grid field itself, so assigning a new grid changes what every pass-through
        ''' property below reads and writes; hidden from the property browser.
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.eaTransactionDataGrid
            Get
                Return Me.userControlDataGrideaTransaction
            End Get
            Set(ByVal Value As NetAdvantage.Controls.eaTransactionDataGrid)
                Me.userControlDataGrideaTransaction = Value
            End Set
        End Property

        ''' <summary>
        ''' CurrentDataRow indexes this view with the grid's current row index, so the view's row
        ''' order must match the grid's.
        ''' </summary>
        <Browsable(False), Category("Deklarit Work With ")> Public Overridable ReadOnly Property DataView() As DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property


        ''' <summary>
        ''' Nothing is stored here; the value lives on the wrapped grid, and the DefaultValue
        ''' attribute only guides designer serialization and reset.
        ''' </summary>
        <Category("Deklarit Work With "), DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
    Get
            Return Me.DataGrid.FillByPage
        End Get
    Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
    End Set
End Property

        <Category("Deklarit Work With "), DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
    Get
            Return Me.DataGrid.PageSize
        End Get
    Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
    End Set
End Property


        <DefaultValue("Fill"), Category("Deklarit Work With "), TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
        Public Overridable Property FillMethod() As String
    Get
            Return Me.DataGrid.FillMethod
        End Get
    Set(ByVal Value As String)
            Me.DataGrid.FillMethod = Value
    End Set
End Property

        ''' <summary>
        ''' Filter key kept only on the wrapped grid, like the other FillBy key properties that
        ''' follow.
        ''' </summary>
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
        Public Overridable Property FillByAssetIDAssetID() As Long
    Get
            Return Me.DataGrid.FillByAssetIDAssetID
        End Get
    Set(ByVal Value As Long)
            Me.DataGrid.FillByAssetIDAssetID = Value
    End Set
End Property

        <Category("Deklarit Work With ")> _
        Public Overridable Property FillByTransactionTypeIDTransactionTypeID() As Long
    Get
            Return Me.DataGrid.FillByTransactionTypeIDTransactionTypeID
        End Get
    Set(ByVal Value As Long)
            Me.DataGrid.FillByTransactionTypeIDTransactionTypeID = Value
    End Set
End Property

        <Category("Deklarit Work With ")> _
        Public Overridable Property FillByReasonIDReasonID() As Long
    Get
            Return Me.DataGrid.FillByReasonIDReasonID
        End Get
    Set(ByVal Value As Long)
            Me.DataGrid.FillByReasonIDReasonID = Value
    End Set
End Property

        <Category("Deklarit Work With ")> _
        Public Overridable Property FillByUserIDUserID() As Long
    Get
            Return Me.DataGrid.FillByUserIDUserID
        End Get
    Set(ByVal Value As Long)
            Me.DataGrid.FillByUserIDUserID = Value
    End Set
End Property

        Private Sub eaTransactionUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The design mode check keeps the designer from running column setup and a data fill
            ' while the form is being edited.
            If Not (Me.DesignMode) Then
                ' Column setup runs before the fill. Passing True here, against False in Fill, is
                ' the only difference between the startup path and a later manual fill.
                Me.SetComboBoxColumnProperties(True)
                If Me.FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Repeats the startup sequence for a refill at any time, but ignores FillAtStartup and
        ''' passes False to the column setup.
        ''' </summary>
        Public Sub Fill()
            SetComboBoxColumnProperties(False)
            Me.DataGrid.Fill()
        End Sub

        Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

        End Sub


        ''' <summary>
        ''' Keeps one named value list per lookup in the grid layout. Example: if "Types" exists
        ''' with 3 items and the view has 5 rows, the list is removed, recreated and filled with 5
        ''' items. If it already has exactly 5, vl stays Nothing and the existing list is kept as
        ''' is, even if the row values differ. Item values come from column Id, and display text
        ''' from column Name via ToString.
        ''' </summary>
        Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As DataView, ByVal Id As String, ByVal Name As String)
            Dim vl As Infragistics.Win.ValueList = Nothing
            If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
                dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
                vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If
            ' After a rebuild above the list exists again, so this branch only adds a list that
            ' was absent on entry.
            If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If
            If Not vl Is Nothing Then
                Dim row As DataRowView
                For Each row In dataList
                    Dim r As DataRow = row.Row
                    Dim i As New Infragistics.Win.ValueListItem
                    i.DataValue = r(Id)
                    i.DisplayText = r(Name).ToString
                    vl.ValueListItems.Add(i)
                Next row
                ' The source view is stored in the list's Tag, and only when the list was just
                ' built.
                vl.Tag = dataList
            End If

        End Sub

        Private Sub eaTransactionUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        End Sub

        ''' <summary>
        ''' Returns Nothing when the grid has no current row (index -1); otherwise the grid's index
        ''' is applied to DataView.
        ''' </summary>
        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                If Me.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
            End Get
        End Property


    End Class
End Namespace
