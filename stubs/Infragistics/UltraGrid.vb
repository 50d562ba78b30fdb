' Stand-in for Infragistics.Win.UltraWinGrid.UltraGrid and its rows, cells, selection and events:
' a user control around a Windows Forms DataGridView. Bound to a DataSet (with a DataMember), a
' DataTable or a DataView, it shows the rows of the root band with the columns its layout names
' (captions, widths, hidden columns, positions, formats, alignment, value lists), sorts on a header
' click, and raises InitializeRow, DoubleClickRow and AfterRowActivate.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGridCell
        Private ReadOnly m_Row As UltraGridRow
        Private ReadOnly m_Column As UltraGridColumn

        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            m_Row = row
            m_Column = column
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return m_Row
            End Get
        End Property

        Public ReadOnly Property Column() As UltraGridColumn
            Get
                Return m_Column
            End Get
        End Property

        ''' <summary>The value of the row's data item in this column.</summary>
        Public Property Value() As Object
            Get
                Dim p As PropertyDescriptor = m_Row.Grid.PropertyOf(m_Column)
                Dim item As Object = m_Row.ListObject
                If p Is Nothing OrElse item Is Nothing Then Return Nothing
                Return p.GetValue(item)
            End Get
            Set(ByVal value As Object)
                Dim p As PropertyDescriptor = m_Row.Grid.PropertyOf(m_Column)
                Dim item As Object = m_Row.ListObject
                If p Is Nothing OrElse item Is Nothing Then Throw New InvalidOperationException("The column '" & m_Column.Key & "' is not bound.")
                p.SetValue(item, If(value, DBNull.Value))
                m_Row.Grid.View.InvalidateRow(m_Row.Index)
            End Set
        End Property

        ''' <summary>The value as the cell shows it: through the column's value list, or with its format.</summary>
        Public ReadOnly Property Text() As String
            Get
                Return m_Row.Grid.DisplayText(m_Column, Value)
            End Get
        End Property

        Public Sub Activate()
            If m_Column.ViewColumn IsNot Nothing AndAlso m_Column.ViewColumn.Visible Then
                m_Row.Grid.View.CurrentCell = m_Row.ViewRow.Cells(m_Column.ViewColumn.Index)
            Else
                m_Row.Activate()
            End If
        End Sub
    End Class

    Public Class CellsCollection
        Implements IEnumerable

        Private ReadOnly m_Row As UltraGridRow

        Friend Sub New(ByVal row As UltraGridRow)
            m_Row = row
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
            Get
                Return New UltraGridCell(m_Row, m_Row.Band.Columns(key))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return New UltraGridCell(m_Row, m_Row.Band.Columns(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal column As UltraGridColumn) As UltraGridCell
            Get
                Return New UltraGridCell(m_Row, column)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Row.Band.Columns.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim cells As New List(Of UltraGridCell)
            For Each c As UltraGridColumn In m_Row.Band.Columns
                cells.Add(New UltraGridCell(m_Row, c))
            Next
            Return cells.GetEnumerator()
        End Function
    End Class

    ''' <summary>A data row of the grid, over a row of the inner view.</summary>
    Public Class UltraGridRow
        Private ReadOnly m_Grid As UltraGrid
        Private ReadOnly m_ViewRow As DataGridViewRow
        Private ReadOnly m_Cells As CellsCollection

        Friend Sub New(ByVal grid As UltraGrid, ByVal viewRow As DataGridViewRow)
            m_Grid = grid
            m_ViewRow = viewRow
            m_Cells = New CellsCollection(Me)
        End Sub

        Friend ReadOnly Property Grid() As UltraGrid
            Get
                Return m_Grid
            End Get
        End Property

        Friend ReadOnly Property ViewRow() As DataGridViewRow
            Get
                Return m_ViewRow
            End Get
        End Property

        Public ReadOnly Property Band() As UltraGridBand
            Get
                Return m_Grid.RootBand
            End Get
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                Return m_ViewRow.Index
            End Get
        End Property

        ''' <summary>The data item the row shows (a DataRowView for a DataSet, DataTable or DataView).</summary>
        Public ReadOnly Property ListObject() As Object
            Get
                Return m_ViewRow.DataBoundItem
            End Get
        End Property

        Public ReadOnly Property Cells() As CellsCollection
            Get
                Return m_Cells
            End Get
        End Property

        Public Property Selected() As Boolean
            Get
                Return m_ViewRow.Selected
            End Get
            Set(ByVal value As Boolean)
                m_ViewRow.Selected = value
            End Set
        End Property

        Public Property Hidden() As Boolean
            Get
                Return Not m_ViewRow.Visible
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso m_Grid.View.CurrentRow Is m_ViewRow Then m_Grid.View.CurrentCell = Nothing
                m_ViewRow.Visible = Not value
            End Set
        End Property

        Public ReadOnly Property IsActiveRow() As Boolean
            Get
                Return m_Grid.View.CurrentRow Is m_ViewRow
            End Get
        End Property

        ''' <summary>Makes the row the active row: its first visible cell becomes current.</summary>
        Public Function Activate() As Boolean
            For Each c As DataGridViewCell In m_ViewRow.Cells
                If c.Visible Then
                    m_Grid.View.CurrentCell = c
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Deletes the row's data item from the bound list.</summary>
        Public Function Delete() As Boolean
            If m_ViewRow.IsNewRow Then Return False
            m_Grid.View.Rows.Remove(m_ViewRow)
            Return True
        End Function

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim other As UltraGridRow = TryCast(obj, UltraGridRow)
            Return other IsNot Nothing AndAlso other.m_ViewRow Is m_ViewRow
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return m_ViewRow.GetHashCode()
        End Function
    End Class

    ''' <summary>The data rows of the grid in the order they show (sorted when a header was clicked).</summary>
    Public Class RowsCollection
        Implements IEnumerable

        Private ReadOnly m_Grid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            m_Grid = grid
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Dim n As Integer = m_Grid.View.Rows.Count
                If n > 0 AndAlso m_Grid.View.Rows(n - 1).IsNewRow Then n -= 1
                Return n
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException("index")
                ' Each access wraps the view row in a new UltraGridRow, so two reads of the same
                ' row are equal by Equals but are not the same object by Is. The real collection
                ' keeps and returns one row object per data row.
                Return New UltraGridRow(m_Grid, m_Grid.View.Rows(index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim rows As New List(Of UltraGridRow)
            For i As Integer = 0 To Count - 1
                rows.Add(Item(i))
            Next
            Return rows.GetEnumerator()
        End Function
    End Class

    ''' <summary>The selected rows, in the order they show.</summary>
    Public Class SelectedRowsCollection
        Implements IEnumerable

        Private ReadOnly m_Grid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            m_Grid = grid
        End Sub

        Private Function List() As List(Of UltraGridRow)
            Dim rows As New List(Of UltraGridRow)
            For Each r As DataGridViewRow In m_Grid.View.SelectedRows
                If Not r.IsNewRow Then rows.Add(New UltraGridRow(m_Grid, r))
            Next
            rows.Sort(Function(a, b) a.Index.CompareTo(b.Index))
            Return rows
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return List().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                Return List()(index)
            End Get
        End Property

        Public Sub Clear()
            m_Grid.View.ClearSelection()
        End Sub

        Public Sub Add(ByVal row As UltraGridRow)
            row.Selected = True
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    Public Class Selected
        Private ReadOnly m_Rows As SelectedRowsCollection

        Friend Sub New(ByVal grid As UltraGrid)
            m_Rows = New SelectedRowsCollection(grid)
        End Sub

        Public ReadOnly Property Rows() As SelectedRowsCollection
            Get
                Return m_Rows
            End Get
        End Property
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs

        Private ReadOnly m_Row As UltraGridRow
        Private ReadOnly m_ReInitialize As Boolean

        Public Sub New(ByVal row As UltraGridRow, ByVal reInitialize As Boolean)
            m_Row = row
            m_ReInitialize = reInitialize
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return m_Row
            End Get
        End Property

        ''' <summary>True when the row was initialised before and its values changed.</summary>
        Public ReadOnly Property ReInitialize() As Boolean
            Get
                Return m_ReInitialize
            End Get
        End Property
    End Class

    Public Delegate Sub InitializeRowEventHandler(ByVal sender As Object, ByVal e As InitializeRowEventArgs)

    Public Class DoubleClickRowEventArgs
        Inherits EventArgs

        Private ReadOnly m_Row As UltraGridRow

        Public Sub New(ByVal row As UltraGridRow)
            m_Row = row
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return m_Row
            End Get
        End Property
    End Class

    Public Delegate Sub DoubleClickRowEventHandler(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)

    Public Class UltraGrid
        Inherits Infragistics.Win.UltraControlBase

        Private ReadOnly m_View As DataGridView
        Private ReadOnly m_Layout As UltraGridLayout
        Private ReadOnly m_Rows As RowsCollection
        Private ReadOnly m_Selected As Selected
        Private m_DataSource As Object
        Private m_DataMember As String = ""
        Private m_Properties As PropertyDescriptorCollection
        Private m_RootBand As UltraGridBand
        Private m_Binding As Boolean
        Private m_LastActiveIndex As Integer = -1

        Public Event InitializeRow As InitializeRowEventHandler
        Public Event DoubleClickRow As DoubleClickRowEventHandler
        Public Event AfterRowActivate As EventHandler
        ''' <summary>
        ''' This stub uses a plain EventHandler and raises the event on every selection change of
        ''' the inner view. The real grid's AfterSelectChange gives event args that name the kind of
        ''' item whose selection changed.
        ''' </summary>
        Public Event AfterSelectChange As EventHandler

        Public Sub New()
            m_View = New DataGridView()
            m_Layout = New UltraGridLayout(Me)
            m_Rows = New RowsCollection(Me)
            m_Selected = New Selected(Me)
            m_View.Dock = DockStyle.Fill
            m_View.AutoGenerateColumns = False
            m_View.AllowUserToAddRows = False
            m_View.AllowUserToDeleteRows = False
            m_View.AllowUserToResizeRows = False
            m_View.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            m_View.MultiSelect = True
            m_View.BackgroundColor = SystemColors.Window
            m_View.RowHeadersWidth = 24
            Controls.Add(m_View)
            AddHandler m_View.CellDoubleClick, AddressOf View_CellDoubleClick
            AddHandler m_View.CurrentCellChanged, AddressOf View_CurrentCellChanged
            AddHandler m_View.SelectionChanged, Sub(s, e) RaiseEvent AfterSelectChange(Me, EventArgs.Empty)
            AddHandler m_View.CellFormatting, AddressOf View_CellFormatting
            AddHandler m_View.DataBindingComplete, AddressOf View_DataBindingComplete
            AddHandler m_View.RowsAdded, AddressOf View_RowsAdded
            AddHandler m_View.CellValueChanged, AddressOf View_CellValueChanged
            ' Data errors of the inner view are dropped silently here. The real grid reports them
            ' through its Error event, and shows an error message when that event is not handled.
            AddHandler m_View.DataError, Sub(s, e) e.ThrowException = False
            AddHandler m_View.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler m_View.Click, Sub(s, e) OnClick(e)
            AddHandler m_View.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler m_View.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler m_View.MouseEnter, Sub(s, e) OnMouseEnter(e)
            AddHandler m_View.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler m_View.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler m_View.KeyPress, Sub(s, e) OnKeyPress(e)
            Size = New Size(400, 250)
        End Sub

        Friend ReadOnly Property View() As DataGridView
            Get
                Return m_View
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property DisplayLayout() As UltraGridLayout
            Get
                Return m_Layout
            End Get
        End Property

        <AttributeProvider(GetType(IListSource))>
        Public Property DataSource() As Object
            Get
                Return m_DataSource
            End Get
            Set(ByVal value As Object)
                m_DataSource = value
                Rebind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return m_DataMember
            End Get
            Set(ByVal value As String)
                m_DataMember = If(value, "")
                Rebind()
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            m_DataSource = dataSource
            m_DataMember = If(dataMember, "")
            Rebind()
        End Sub

        Public ReadOnly Property Rows() As RowsCollection
            Get
                Return m_Rows
            End Get
        End Property

        Public ReadOnly Property Selected() As Selected
            Get
                Return m_Selected
            End Get
        End Property

        ''' <summary>The row holding the current cell, or Nothing.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ActiveRow() As UltraGridRow
            Get
                Dim r As DataGridViewRow = m_View.CurrentRow
                If r Is Nothing OrElse r.IsNewRow OrElse r.Index < 0 Then Return Nothing
                Return New UltraGridRow(Me, r)
            End Get
            Set(ByVal value As UltraGridRow)
                If value Is Nothing Then
                    m_View.CurrentCell = Nothing
                Else
                    value.Activate()
                End If
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property ActiveCell() As UltraGridCell
            Get
                Dim c As DataGridViewCell = m_View.CurrentCell
                If c Is Nothing OrElse c.RowIndex < 0 OrElse m_View.Rows(c.RowIndex).IsNewRow Then Return Nothing
                Dim column As UltraGridColumn = ColumnOf(m_View.Columns(c.ColumnIndex))
                If column Is Nothing Then Return Nothing
                Return New UltraGridCell(New UltraGridRow(Me, m_View.Rows(c.RowIndex)), column)
            End Get
        End Property

        ''' <summary>The band whose rows the grid shows: the band named after the bound table, else the first band.</summary>
        Friend ReadOnly Property RootBand() As UltraGridBand
            Get
                If m_RootBand Is Nothing Then
                    If m_Layout.Bands.Count = 0 Then m_Layout.Bands.Add(New UltraGridBand(If(m_DataMember = "", "Band 0", m_DataMember), -1))
                    m_RootBand = m_Layout.Bands(0)
                End If
                Return m_RootBand
            End Get
        End Property

        ''' <summary>The visible columns in the order they show.</summary>
        Friend Function VisibleColumns() As List(Of UltraGridColumn)
            Dim columns As New List(Of DataGridViewColumn)
            For Each vc As DataGridViewColumn In m_View.Columns
                If vc.Visible Then columns.Add(vc)
            Next
            columns.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            Dim result As New List(Of UltraGridColumn)
            For Each vc As DataGridViewColumn In columns
                Dim c As UltraGridColumn = ColumnOf(vc)
                If c IsNot Nothing Then result.Add(c)
            Next
            Return result
        End Function

        Friend Function ColumnOf(ByVal viewColumn As DataGridViewColumn) As UltraGridColumn
            Return TryCast(viewColumn.Tag, UltraGridColumn)
        End Function

        Friend Function PropertyOf(ByVal column As UltraGridColumn) As PropertyDescriptor
            If m_Properties Is Nothing Then Return Nothing
            Return m_Properties.Find(column.Key, True)
        End Function

        ''' <summary>A value as a column shows it: the value list's text, else the value in the column's format.</summary>
        Friend Function DisplayText(ByVal column As UltraGridColumn, ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If column.ValueList IsNot Nothing Then
                Dim text As String = column.ValueList.GetText(value)
                If text IsNot Nothing Then Return text
            End If
            If column.Format <> "" AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(column.Format, Nothing)
            If TypeOf value Is Boolean Then Return If(CBool(value), "True", "False")
            Return value.ToString()
        End Function

#Region " Binding "

        ''' <summary>The list the data source and member name: a DataView for a DataSet's table, a DataTable or a DataView.</summary>
        Private Function ResolveList() As Object
            Dim source As Object = m_DataSource
            If source Is Nothing Then Return Nothing
            If TypeOf source Is DataSet Then
                Dim ds As DataSet = DirectCast(source, DataSet)
                Dim member As String = m_DataMember
                If member = "" Then
                    If ds.Tables.Count = 0 Then Return Nothing
                    Return ds.Tables(0).DefaultView
                End If
                ' Only the table name before the first dot is used, so a member that goes on to
                ' name a relation still shows the parent table's rows. Windows Forms binding
                ' follows such a path to the child rows.
                Dim path() As String = member.Split("."c)
                If Not ds.Tables.Contains(path(0)) Then Return Nothing
                Return ds.Tables(path(0)).DefaultView
            End If
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
            Return source
        End Function

        Private Shared Function ItemProperties(ByVal list As Object) As PropertyDescriptorCollection
            If TypeOf list Is ITypedList Then Return DirectCast(list, ITypedList).GetItemProperties(Nothing)
            If TypeOf list Is IList AndAlso DirectCast(list, IList).Count > 0 Then Return TypeDescriptor.GetProperties(DirectCast(list, IList)(0))
            Return New PropertyDescriptorCollection(New PropertyDescriptor() {})
        End Function

        ''' <summary>Rebuilds the view's columns from the bound list and the root band, and binds the view.</summary>
        Private Sub Rebind()
            m_Binding = True
            Try
                m_View.DataSource = Nothing
                m_View.Columns.Clear()
                For Each b As UltraGridBand In m_Layout.Bands
                    For Each c As UltraGridColumn In b.Columns
                        c.ViewColumn = Nothing
                        c.BoundType = Nothing
                    Next
                Next
                m_Properties = Nothing
                m_RootBand = Nothing
                Dim list As Object = ResolveList()
                If list Is Nothing Then Return
                m_Properties = ItemProperties(list)
                Dim tableName As String = Nothing
                If TypeOf list Is DataView AndAlso DirectCast(list, DataView).Table IsNot Nothing Then tableName = DirectCast(list, DataView).Table.TableName
                If tableName IsNot Nothing AndAlso m_Layout.Bands.Find(tableName) IsNot Nothing Then m_RootBand = m_Layout.Bands.Find(tableName)
                Dim band As UltraGridBand = RootBand
                ' Columns the layout names come first in their positions, then the others in data order.
                Dim ordered As New List(Of KeyValuePair(Of UltraGridColumn, PropertyDescriptor))
                For Each p As PropertyDescriptor In m_Properties
                    ' List-typed properties are skipped, and a DataView lists a table's child
                    ' relations this way, so child bands never show here. The real grid shows them
                    ' as expandable child bands.
                    If GetType(IList).IsAssignableFrom(p.PropertyType) Then Continue For
                    Dim c As UltraGridColumn = band.Columns.Find(p.Name)
                    If c Is Nothing Then c = band.Columns.Add(p.Name)
                    c.BoundType = p.PropertyType
                    ordered.Add(New KeyValuePair(Of UltraGridColumn, PropertyDescriptor)(c, p))
                Next
                Dim sorted = ordered.Select(Function(kv, i) New With {.Pair = kv, .Order = i}).OrderBy(Function(x) If(x.Pair.Key.Header.VisiblePosition < 0, Integer.MaxValue, x.Pair.Key.Header.VisiblePosition)).ThenBy(Function(x) x.Order).ToList()
                For Each x In sorted
                    Dim c As UltraGridColumn = x.Pair.Key
                    Dim p As PropertyDescriptor = x.Pair.Value
                    Dim vc As DataGridViewColumn
                    If p.PropertyType Is GetType(Boolean) AndAlso c.ValueList Is Nothing Then
                        vc = New DataGridViewCheckBoxColumn()
                    ElseIf p.PropertyType Is GetType(Byte()) Then
                        vc = New DataGridViewImageColumn()
                    Else
                        vc = New DataGridViewTextBoxColumn()
                    End If
                    vc.Name = c.Key
                    vc.DataPropertyName = p.Name
                    vc.Tag = c
                    vc.Width = Math.Max(5, c.LayoutWidth)
                    c.ViewColumn = vc
                    m_View.Columns.Add(vc)
                Next
                ApplyLayout()
                m_View.DataSource = list
            Finally
                m_Binding = False
            End Try
            InitializeAllRows()
        End Sub

        ''' <summary>Called when a layout, band, column or Override setting changes.</summary>
        Friend Sub LayoutChanged()
            If Not Initializing Then ApplyLayout()
        End Sub

        Public Overrides Sub EndInit()
            MyBase.EndInit()
            ApplyLayout()
        End Sub

        ''' <summary>Applies the layout's settings to the view and its columns.</summary>
        Private Sub ApplyLayout()
            Dim ov As UltraGridOverride = m_Layout.Override
            Dim allowUpdate As Boolean = ov.AllowUpdate <> Infragistics.Win.DefaultableBoolean.False
            ' Only AllowAddNew.Yes gives the inner view an add row. The real grid's template
            ' add-row settings, such as TemplateOnBottom, give no add row in this stub.
            m_View.AllowUserToAddRows = ov.AllowAddNew = AllowAddNew.Yes AndAlso allowUpdate
            m_View.AllowUserToDeleteRows = ov.AllowDelete = Infragistics.Win.DefaultableBoolean.True
            m_View.BorderStyle = If(m_Layout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            Dim layoutAppearance As Infragistics.Win.Appearance = m_Layout.Appearance
            Dim sortMode As DataGridViewColumnSortMode = If(ov.HeaderClickAction = HeaderClickAction.Select, DataGridViewColumnSortMode.NotSortable, DataGridViewColumnSortMode.Automatic)
            For Each vc As DataGridViewColumn In m_View.Columns
                Dim c As UltraGridColumn = ColumnOf(vc)
                If c Is Nothing Then Continue For
                vc.HeaderText = c.Header.Caption
                vc.Visible = Not c.Hidden
                vc.ReadOnly = Not allowUpdate OrElse c.CellActivation <> Activation.AllowEdit
                vc.SortMode = sortMode
                Dim style As DataGridViewCellStyle = vc.DefaultCellStyle
                style.Format = c.Format
                Dim defaultAlign As Infragistics.Win.HAlign = If(layoutAppearance.TextHAlign = Infragistics.Win.HAlign.Default, Infragistics.Win.HAlign.Left, layoutAppearance.TextHAlign)
                ' Only the horizontal part of the resolved alignment is kept. Every cell is
                ' vertically centred, whatever vertical alignment the column's appearance sets,
                ' unlike the real grid, which applies it.
                Select Case c.CellAppearance.ContentAlignment(defaultAlign)
                    Case ContentAlignment.MiddleRight, ContentAlignment.TopRight, ContentAlignment.BottomRight
                        style.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case ContentAlignment.MiddleCenter, ContentAlignment.TopCenter, ContentAlignment.BottomCenter
                        style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case Else
                        style.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                If Not c.CellAppearance.ForeColor.IsEmpty Then
                    style.ForeColor = c.CellAppearance.ForeColor
                ElseIf c.CellActivation = Activation.Disabled Then
                    style.ForeColor = SystemColors.GrayText
                End If
                If Not c.CellAppearance.BackColor.IsEmpty Then style.BackColor = c.CellAppearance.BackColor
            Next
            If Not layoutAppearance.ForeColor.IsEmpty Then m_View.DefaultCellStyle.ForeColor = layoutAppearance.ForeColor
            If Not layoutAppearance.BackColor.IsEmpty Then m_View.BackgroundColor = layoutAppearance.BackColor
        End Sub

#End Region

#Region " Events "

        Protected Overridable Sub OnInitializeRow(ByVal e As InitializeRowEventArgs)
            RaiseEvent InitializeRow(Me, e)
        End Sub

        Protected Overridable Sub OnDoubleClickRow(ByVal e As DoubleClickRowEventArgs)
            RaiseEvent DoubleClickRow(Me, e)
        End Sub

        Protected Overridable Sub OnAfterRowActivate(ByVal e As EventArgs)
            RaiseEvent AfterRowActivate(Me, e)
        End Sub

        Private Sub InitializeAllRows()
            For i As Integer = 0 To m_Rows.Count - 1
                OnInitializeRow(New InitializeRowEventArgs(m_Rows(i), False))
            Next
        End Sub

        Private Sub View_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs)
            If m_Binding Then Return
            If e.ListChangedType = ListChangedType.Reset Then
                InitializeAllRows()
                View_CurrentCellChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Private Sub View_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs)
            If m_Binding Then Return
            For i As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
                If i < m_View.Rows.Count AndAlso Not m_View.Rows(i).IsNewRow AndAlso m_View.Rows(i).DataBoundItem IsNot Nothing Then
                    OnInitializeRow(New InitializeRowEventArgs(New UltraGridRow(Me, m_View.Rows(i)), False))
                End If
            Next
        End Sub

        Private Sub View_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If m_Binding OrElse e.RowIndex < 0 OrElse m_View.Rows(e.RowIndex).IsNewRow Then Return
            OnInitializeRow(New InitializeRowEventArgs(New UltraGridRow(Me, m_View.Rows(e.RowIndex)), True))
        End Sub

        Private Sub View_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= m_View.Rows.Count OrElse m_View.Rows(e.RowIndex).IsNewRow Then Return
            OnDoubleClickRow(New DoubleClickRowEventArgs(New UltraGridRow(Me, m_View.Rows(e.RowIndex))))
        End Sub

        Private Sub View_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim index As Integer = If(m_View.CurrentRow Is Nothing, -1, m_View.CurrentRow.Index)
            If index <> m_LastActiveIndex Then
                m_LastActiveIndex = index
                If index >= 0 AndAlso Not m_View.Rows(index).IsNewRow Then OnAfterRowActivate(EventArgs.Empty)
            End If
        End Sub

        Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Return
            Dim c As UltraGridColumn = ColumnOf(m_View.Columns(e.ColumnIndex))
            If c Is Nothing OrElse c.ValueList Is Nothing Then Return
            Dim text As String = c.ValueList.GetText(e.Value)
            If text IsNot Nothing Then
                e.Value = text
                e.FormattingApplied = True
            End If
        End Sub

#End Region

    End Class

End Namespace
