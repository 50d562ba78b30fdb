' A user control that hosts a transaction-by-type grid and offers it to a Composite UI workspace
' as a smart part with a title and description. Most of its properties pass straight through to
' the inner grid, including paging, page size and the transaction type and asset ID parameters, so
' setting them here changes the grid itself. On load, outside the designer, the grid fills itself
' when FillAtStartup is True; otherwise a caller must run Fill. A shared helper builds a named
' UltraGrid value list from a DataView, and CurrentDataRow maps the grid's current index to the
' row behind it.
Option Explicit On

Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

Imports Microsoft.Practices.CompositeUI

Namespace SmartParts
    Partial Public Class vwTransactionByTypeUserDataGrid
        Inherits System.Windows.Forms.UserControl
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

        ''' <summary>
        ''' Checked only in the load handler; when False, the grid stays empty until Fill is called.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True

#Region " Declarations "
        ''' <summary>
        ''' These defaults are what the ISmartPartInfo Description and Title return until a host
        ''' sets them.
        ''' </summary>
        Private m_Description As String = "Work with vwTransaction"
        Private m_Title As String = "Work with vwTransaction"

#End Region

        Public Sub New()
            InitializeComponent()
        End Sub

#Region "Control Properties"
        ''' <summary>
        ''' Every pass-through property below reads the grid through this getter, so assigning a
        ''' different grid redirects all of them to it.
        ''' </summary>
        <Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.vwTransactionByTypeDataGrid
            Get
                Return userControlDataGridvwTransactionByType
            End Get
            Set(ByVal Value As NetAdvantage.Controls.vwTransactionByTypeDataGrid)
                userControlDataGridvwTransactionByType = Value
            End Set
        End Property

        ''' <summary>
        '''  True= Fill at Startup. False= Not Fill
        ''' </summary>
        <Category("Deklarit Work With "), _
        DefaultValue(True), _
         Description("True= Fill at Startup. False= Not Fill")> _
         Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        ''' <summary>
        ''' The same view that CurrentDataRow indexes into, so both always refer to the inner grid's
        ''' current data.
        ''' </summary>
        <Browsable(False), _
        Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return DataGrid.DataView
            End Get
        End Property
        <Category("Deklarit Work With "), _
       DefaultValue(True)> _
       Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                DataGrid.FillByPage = Value
            End Set
        End Property
        <Category("Deklarit Work With "), _
       DefaultValue(60)> _
       Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                DataGrid.PageSize = Value
            End Set
        End Property

        ''' <summary>
        ''' Kept on the inner grid rather than in this control, so the value is lost if DataGrid is
        ''' replaced.
        ''' </summary>
        <Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterintTransactionTypeID() As Integer
            Get
                Return DataGrid.ParameterintTransactionTypeID
            End Get
            Set(ByVal Value As Integer)
                DataGrid.ParameterintTransactionTypeID = Value
            End Set
        End Property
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

#Region "Class Implementation"
        Private Sub vwTransactionByTypeUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Skipping this work in design mode means the designer never triggers a data fill.
            If Not Me.DesignMode Then
                SetComboBoxColumnProperties(True)
                If FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If
        End Sub

        Public Sub Fill()
            ' Unlike the load path, this passes False for setColumnsWidth before filling again.
            SetComboBoxColumnProperties(False)
            DataGrid.Fill()
        End Sub
        Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)

        End Sub

        Private Shared Sub CreateValueList(ByVal dataGrid1 As UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)
            Dim aValueList As ValueList = Nothing
            ' The list is rebuilt only when it is missing or its item count differs from the
            ' view's row count. For example, an existing list of 5 items against a 5-row view is
            ' left as it is, while a 6-row view causes a rebuild.
            If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) OrElse dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count Then
                If dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                    ' Removing and re-adding gives a fresh empty list, and the Exists check just
                    ' below then sees it and skips a second Add.
                    dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
                    aValueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
                End If

                If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
                    aValueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
                End If

                ' Whenever a rebuild is needed, exactly one of the two branches above has assigned
                ' aValueList.
                If Not aValueList Is Nothing Then
                    Dim rowView As DataRowView
                    Dim row As DataRow
                    Dim listItem As ValueListItem

                    For Each rowView In dataList
                        row = rowView.Row
                        listItem = New ValueListItem
                        ' Id and Name are column names in the view's rows; the stored value keeps
                        ' the column's own type, while the display text is always a string.
                        listItem.DataValue = row(Id)
                        listItem.DisplayText = row(Name).ToString
                        aValueList.ValueListItems.Add(listItem)
                    Next
                    ' The source view is kept on the list's Tag so it can be read back from the
                    ' grid layout later.
                    aValueList.Tag = dataList
                End If
            End If
        End Sub

        Private Sub vwTransactionByTypeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        End Sub

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' An index of -1 means the grid has no current row, so callers receive Nothing.
                ' Any other index is used directly on DataView, which assumes the grid's row order
                ' matches the view's.
                If DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                End If
                Return DataView.Item(DataGrid.CurrentRowIndex).Row
            End Get
        End Property

#End Region

#Region " ISmartPartInfo Members "
        <Description("A comment to describe the working window."), _
        Category("Work With")> _
        Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property

        <Description("A comment to describe the working window."), _
        Category("Work With")> _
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
