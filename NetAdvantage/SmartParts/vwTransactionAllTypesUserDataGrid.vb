' Wraps a vwTransactionAllTypesDataGrid in a user control that a CompositeUI workspace can host,
' passing paging, asset-ID and fill settings straight through to the inner grid. On load outside
' the designer it prepares combo-box columns and fills the grid if FillAtStartup allows, and
' callers can refill later through Fill. Title and description are kept locally and exposed
' through ISmartPartInfo. CreateValueList builds or rebuilds a named grid value list from a
' DataView, mapping stored IDs to display names.
Option Explicit On 

Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports NetAdvantage.Controls

Imports Practices = Deklarit.Practices.CompositeUI

Namespace SmartParts
    Public Class vwTransactionAllTypesUserDataGrid
        Inherits UserControl
        Implements ISmartPartInfo

#Region " Designer Properties and Designer Util Methods "

        ''' <summary>
        ''' Read only by the load handler; it defaults to True, so the grid fills automatically
        ''' unless this is turned off before load.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True

        ''' <summary>
        ''' Gets or sets the Infragistics datagrid
        ''' </summary>
        ''' <value>Infragistics datagrid</value>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As vwTransactionAllTypesDataGrid
            Get
                ' Every pass-through property below reads this field, so it must be assigned
                ' before any of them is used.
                Return Me.userControlDataGridvwTransactionAllTypes
            End Get
            Set(ByVal Value As vwTransactionAllTypesDataGrid)
                Me.userControlDataGridvwTransactionAllTypes = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets or Sets if the DataGrid is filled at startup
        ''' </summary>
        ''' <value>True if the datagrid is filled at startup</value>
        <DefaultValue(True), _
        Description("True= Fill at Startup. False= Not Fill"), _
        Category("Deklarit Work With ")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets a <seealso cref="DataView">DataView</seealso> of the datagrid
        ''' </summary>
        ''' <value><seealso cref="DataView">DataView</seealso> of the datagrid</value>
        <Category("Deklarit Work With "), Browsable(False)> _
        Public Overridable ReadOnly Property DataView() As DataView
            Get
                ' CurrentDataRow indexes into this view using the grid's current row index.
                Return DataGrid.DataView
            End Get
        End Property

        ''' <summary>
        ''' Gets if the grid must be filled by page 
        ''' </summary>
        ''' <value>True if the grid is filled by page</value>
        <Category("Deklarit Work With "), DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                ' This control keeps no copy of the setting, so replacing DataGrid also replaces
                ' the value read here.
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' Gets or Sets the page size to fill the grid
        ''' </summary>
        ''' <value>Page size to fill the grid</value>
        <Category("Deklarit Work With "), DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' Forwarded unchanged to the inner grid; nothing is stored or checked in this control.
        ''' </summary>
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterintAssetID() As Integer
            Get
                Return DataGrid.ParameterintAssetID
            End Get
            Set(ByVal Value As Integer)
                DataGrid.ParameterintAssetID = Value
            End Set
        End Property

#End Region

#Region " Constructor and Form Code "

        ''' <summary>
        ''' Contructor
        ''' </summary>
        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

        End Sub

        Private Sub vwTransactionAllTypesUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' In the designer both the combo setup and the fill are skipped.
            If Not Me.DesignMode Then
                ' True here and False in Fill, so column widths are sized only on this startup
                ' pass.
                SetComboBoxColumnProperties(True)

                If Me.FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If
        End Sub

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Refills on demand regardless of FillAtStartup, refreshing combo columns without resizing
        ''' their widths.
        ''' </summary>
        Public Sub Fill()
            SetComboBoxColumnProperties(False)

            Me.DataGrid.Fill()
        End Sub

#End Region

#Region " Private Methods "

        ''' <summary>
        ''' Sets the properties to the combo box columns
        ''' </summary>
        ''' <param name="setColumnsWidth">True = sets the column width depending of the items bound to the combo. False otherwise.</param>
        Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

        End Sub

        Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As DataView, ByVal Id As String, ByVal Name As String)
            Dim valueList As Infragistics.Win.ValueList = Nothing

            ' A stale list is detected only by item count. For example, an existing 5-item list
            ' with a 7-row view is dropped and recreated, while a 5-item list with a 5-row view is
            ' kept untouched even if its texts changed.
            If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
                dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
                valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If

            ' Runs only when the name is absent; after a rebuild above the list exists again, so
            ' this is skipped.
            If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
            End If

            ' Nothing here means the existing list was kept, so no items are added.
            If Not valueList Is Nothing Then
                Dim dataRowView As DataRowView
                Dim row As DataRow
                Dim valueItem As Infragistics.Win.ValueListItem

                For Each dataRowView In dataList
                    row = dataRowView.Row
                    valueItem = New Infragistics.Win.ValueListItem

                    ' Each item maps the row's Id column value to the text of its Name column.
                    valueItem.DataValue = row(Id)
                    valueItem.DisplayText = row(Name).ToString()

                    valueList.ValueListItems.Add(valueItem)
                Next

                ' The source view is stored on the list's Tag.
                valueList.Tag = dataList

            End If
        End Sub

#End Region

#Region " Grid Events "

        Private Sub vwTransactionAllTypesUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

#End Region

#Region " DataRow related properties and methods "

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' A value of -1 means the grid has no current row, so callers get Nothing instead
                ' of an index error.
                If Me.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    ' Relies on the grid's row index matching the DataView's order; for example,
                    ' index 3 returns the fourth row of the view.
                    Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property
#End Region

#Region "Smart part info"

        ''' <summary>
        ''' These defaults are reported through ISmartPartInfo until a caller sets Description or
        ''' Title.
        ''' </summary>
        Private m_Description As String = "Work with vwTransactionAllTypes"
        Private m_Title As String = "Work with vwTransactionAllTypes"


        ''' <summary>
        ''' Gets or sets the description.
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
        ''' Gets or sets the title.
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
