' Stand-in for the layout side of Infragistics.Win.UltraWinGrid: the enumerations the screens set,
' column headers, columns, bands, the Override settings and the DisplayLayout that holds them. The
' grid (UltraGrid.vb) shows its data through these: each column's caption, width, hidden state,
' position, format, alignment, activation and value list.
Namespace Infragistics.Win.UltraWinGrid

    Public Enum Activation
        AllowEdit = 0
        ActivateOnly = 1
        NoEdit = 2
        Disabled = 3
    End Enum

    Public Enum ButtonDisplayStyle
        OnMouseEnter = 0
        Always = 1
        OnCellActivate = 2
        OnRowActivate = 3
        OnMouseEnterElement = 4
        WhenUsingStyle = 5
    End Enum

    ''' <summary>
    ''' Infragistics also offers fixed add-row and template add-row choices in this enumeration.
    ''' Here only Default, No and Yes exist.
    ''' </summary>
    Public Enum AllowAddNew
        [Default] = 0
        No = 1
        Yes = 2
    End Enum

    ''' <summary>
    ''' Infragistics also has ExternalSortSingle and ExternalSortMulti, for sorting done outside the
    ''' grid. Those values are absent here.
    ''' </summary>
    Public Enum HeaderClickAction
        [Default] = 0
        [Select] = 1
        SortSingle = 2
        SortMulti = 3
    End Enum

    Public Enum ViewStyleBand
        Vertical = 0
        Horizontal = 1
        OutlookGroupBy = 2
    End Enum

    ''' <summary>A header: its caption and its position among the visible headers.</summary>
    Public Class HeaderBase
        Private m_Caption As String
        Private m_VisiblePosition As Integer = -1
        Friend Owner As UltraGridColumn

        Public Property Caption() As String
            Get
                If m_Caption Is Nothing AndAlso Owner IsNot Nothing Then Return Owner.Key
                Return m_Caption
            End Get
            Set(ByVal value As String)
                m_Caption = value
                If Owner IsNot Nothing Then Owner.NotifyChanged()
            End Set
        End Property

        ''' <summary>The position among the band's headers; -1 until set.</summary>
        Public Property VisiblePosition() As Integer
            Get
                Return m_VisiblePosition
            End Get
            Set(ByVal value As Integer)
                m_VisiblePosition = value
                If Owner IsNot Nothing Then Owner.NotifyChanged()
            End Set
        End Property
    End Class

    Public Class ColumnHeader
        Inherits HeaderBase

        Public ReadOnly Property Column() As UltraGridColumn
            Get
                Return Owner
            End Get
        End Property
    End Class

    Public Class UltraGridColumn
        Private ReadOnly m_Key As String
        Private ReadOnly m_Header As New ColumnHeader()
        Private m_Width As Integer = 100
        Private m_Hidden As Boolean
        Private m_Format As String = ""
        Private m_CellAppearance As Infragistics.Win.Appearance
        Private m_CellActivation As Activation = Activation.AllowEdit
        Private m_ValueList As Infragistics.Win.ValueList
        Friend Band As UltraGridBand
        ''' <summary>The column of the inner view that shows this column while the grid is bound.</summary>
        Friend ViewColumn As System.Windows.Forms.DataGridViewColumn
        ''' <summary>The data type of the bound property, or Nothing while unbound.</summary>
        Friend BoundType As Type

        Public Sub New(ByVal key As String)
            m_Key = key
            m_Header.Owner = Me
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return m_Key
            End Get
        End Property

        Public ReadOnly Property Header() As ColumnHeader
            Get
                Return m_Header
            End Get
        End Property

        Public ReadOnly Property DataType() As Type
            Get
                Return If(BoundType, GetType(String))
            End Get
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                If Band Is Nothing Then Return -1
                Return Band.Columns.IndexOf(Me)
            End Get
        End Property

        Public Property Width() As Integer
            Get
                If ViewColumn IsNot Nothing Then Return ViewColumn.Width
                Return m_Width
            End Get
            Set(ByVal value As Integer)
                m_Width = value
                If ViewColumn IsNot Nothing Then ViewColumn.Width = Math.Max(5, value)
            End Set
        End Property

        ''' <summary>The width the layout gives the column.</summary>
        Friend ReadOnly Property LayoutWidth() As Integer
            Get
                Return m_Width
            End Get
        End Property

        Public Property Hidden() As Boolean
            Get
                Return m_Hidden
            End Get
            Set(ByVal value As Boolean)
                m_Hidden = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>The .NET format string the cells' values are shown with.</summary>
        Public Property Format() As String
            Get
                Return m_Format
            End Get
            Set(ByVal value As String)
                m_Format = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property CellAppearance() As Infragistics.Win.Appearance
            Get
                If m_CellAppearance Is Nothing Then m_CellAppearance = New Infragistics.Win.Appearance()
                Return m_CellAppearance
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                m_CellAppearance = value
                NotifyChanged()
            End Set
        End Property

        Public Property CellActivation() As Activation
            Get
                Return m_CellActivation
            End Get
            Set(ByVal value As Activation)
                m_CellActivation = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>The cells show the display text of the value list's item that holds their value.</summary>
        Public Property ValueList() As Infragistics.Win.ValueList
            Get
                Return m_ValueList
            End Get
            Set(ByVal value As Infragistics.Win.ValueList)
                m_ValueList = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>When the column's cell buttons show; this stand-in draws no cell buttons.</summary>
        Public Property ButtonDisplayStyle() As ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
        ''' <summary>The input mask for editing a cell; kept for the editing the screens don't do in the grid.</summary>
        Public Property MaskInput() As String = ""
        Public Property PromptChar() As Char = "_"c
        ''' <summary>
        ''' MinValue and MaxValue are only stored, and nothing here checks a cell value against
        ''' them. Infragistics uses them to limit what can be entered in the column's cells.
        ''' </summary>
        Public Property MinValue() As Object
        Public Property MaxValue() As Object
        Public Property Tag() As Object

        Friend Sub NotifyChanged()
            If Band IsNot Nothing Then Band.NotifyChanged()
        End Sub
    End Class

    ''' <summary>The columns of a band, by key or position.</summary>
    Public Class ColumnsCollection
        Implements IEnumerable

        Private ReadOnly m_Band As UltraGridBand
        Private ReadOnly m_Columns As New List(Of UltraGridColumn)

        Friend Sub New(ByVal band As UltraGridBand)
            m_Band = band
        End Sub

        Public Function Add(ByVal column As UltraGridColumn) As UltraGridColumn
            column.Band = m_Band
            m_Columns.Add(column)
            m_Band.NotifyChanged()
            Return column
        End Function

        Public Function Add(ByVal key As String) As UltraGridColumn
            Return Add(New UltraGridColumn(key))
        End Function

        Public Function Add(ByVal key As String, ByVal caption As String) As UltraGridColumn
            Dim column As UltraGridColumn = Add(New UltraGridColumn(key))
            column.Header.Caption = caption
            Return column
        End Function

        Public Sub AddRange(ByVal columns() As Object)
            For Each c As Object In columns
                Add(DirectCast(c, UltraGridColumn))
            Next
        End Sub

        Public Function Exists(ByVal key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Public Function IndexOf(ByVal column As UltraGridColumn) As Integer
            Return m_Columns.IndexOf(column)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Columns.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("The band has no column with the key '" & key & "'.")
                Return c
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridColumn
            Get
                Return m_Columns(index)
            End Get
        End Property

        Friend Function Find(ByVal key As String) As UltraGridColumn
            For Each c As UltraGridColumn In m_Columns
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Columns.GetEnumerator()
        End Function
    End Class

    Public Class UltraGridBand
        Private ReadOnly m_Key As String
        Private ReadOnly m_ParentIndex As Integer
        Private ReadOnly m_Columns As ColumnsCollection
        Friend Layout As UltraGridLayout

        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
            m_Key = key
            m_ParentIndex = parentIndex
            m_Columns = New ColumnsCollection(Me)
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return m_Key
            End Get
        End Property

        Public ReadOnly Property Columns() As ColumnsCollection
            Get
                Return m_Columns
            End Get
        End Property

        Public ReadOnly Property ParentIndex() As Integer
            Get
                Return m_ParentIndex
            End Get
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                If Layout Is Nothing Then Return -1
                Return Layout.Bands.IndexOf(Me)
            End Get
        End Property

        ''' <summary>
        ''' Setting this only stores the value and sends no change to the grid, unlike the other
        ''' settings in this file. In Infragistics, hiding a band takes its rows out of view.
        ''' </summary>
        Public Property Hidden() As Boolean

        Friend Sub NotifyChanged()
            If Layout IsNot Nothing Then Layout.NotifyChanged()
        End Sub
    End Class

    ''' <summary>The bands of a layout; the designer fills it through DisplayLayout.BandsSerializer.</summary>
    Public Class BandsCollection
        Implements IEnumerable

        Private ReadOnly m_Layout As UltraGridLayout
        Private ReadOnly m_Bands As New List(Of UltraGridBand)

        Friend Sub New(ByVal layout As UltraGridLayout)
            m_Layout = layout
        End Sub

        Public Function Add(ByVal band As UltraGridBand) As UltraGridBand
            band.Layout = m_Layout
            m_Bands.Add(band)
            m_Layout.NotifyChanged()
            Return band
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Bands.Count
            End Get
        End Property

        Public Function IndexOf(ByVal band As UltraGridBand) As Integer
            Return m_Bands.IndexOf(band)
        End Function

        Public Function Exists(ByVal key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
            Get
                Return m_Bands(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridBand
            Get
                Dim b As UltraGridBand = Find(key)
                If b Is Nothing Then Throw New ArgumentException("The layout has no band with the key '" & key & "'.")
                Return b
            End Get
        End Property

        Friend Function Find(ByVal key As String) As UltraGridBand
            For Each b As UltraGridBand In m_Bands
                If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return b
            Next
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Bands.GetEnumerator()
        End Function
    End Class

    ''' <summary>What the rows of the grid allow: updating, deleting, adding, filtering, and what a header click does.</summary>
    Public Class UltraGridOverride
        Private ReadOnly m_Layout As UltraGridLayout
        Private m_AllowUpdate As Infragistics.Win.DefaultableBoolean
        Private m_AllowDelete As Infragistics.Win.DefaultableBoolean
        Private m_AllowAddNew As AllowAddNew
        Private m_AllowRowFiltering As Infragistics.Win.DefaultableBoolean
        Private m_HeaderClickAction As HeaderClickAction

        Friend Sub New(ByVal layout As UltraGridLayout)
            m_Layout = layout
        End Sub

        Public Property AllowUpdate() As Infragistics.Win.DefaultableBoolean
            Get
                Return m_AllowUpdate
            End Get
            Set(ByVal value As Infragistics.Win.DefaultableBoolean)
                m_AllowUpdate = value
                m_Layout.NotifyChanged()
            End Set
        End Property

        Public Property AllowDelete() As Infragistics.Win.DefaultableBoolean
            Get
                Return m_AllowDelete
            End Get
            Set(ByVal value As Infragistics.Win.DefaultableBoolean)
                m_AllowDelete = value
                m_Layout.NotifyChanged()
            End Set
        End Property

        Public Property AllowAddNew() As AllowAddNew
            Get
                Return m_AllowAddNew
            End Get
            Set(ByVal value As AllowAddNew)
                m_AllowAddNew = value
                m_Layout.NotifyChanged()
            End Set
        End Property

        ''' <summary>Kept; the inner view has no filter row.</summary>
        Public Property AllowRowFiltering() As Infragistics.Win.DefaultableBoolean
            Get
                Return m_AllowRowFiltering
            End Get
            Set(ByVal value As Infragistics.Win.DefaultableBoolean)
                m_AllowRowFiltering = value
            End Set
        End Property

        Public Property HeaderClickAction() As HeaderClickAction
            Get
                Return m_HeaderClickAction
            End Get
            Set(ByVal value As HeaderClickAction)
                m_HeaderClickAction = value
                m_Layout.NotifyChanged()
            End Set
        End Property
    End Class

    ''' <summary>The layout of a grid: its bands and their columns, the Override settings, value lists and looks.</summary>
    Public Class UltraGridLayout
        Private ReadOnly m_Grid As UltraGrid
        Private ReadOnly m_Bands As BandsCollection
        Private ReadOnly m_Override As UltraGridOverride
        Private ReadOnly m_ValueLists As New Infragistics.Win.ValueListsCollection()
        Private m_Appearance As Infragistics.Win.Appearance
        Private m_BorderStyle As Infragistics.Win.UIElementBorderStyle

        Friend Sub New(ByVal grid As UltraGrid)
            m_Grid = grid
            m_Bands = New BandsCollection(Me)
            m_Override = New UltraGridOverride(Me)
        End Sub

        Public ReadOnly Property Grid() As UltraGrid
            Get
                Return m_Grid
            End Get
        End Property

        Public ReadOnly Property Bands() As BandsCollection
            Get
                Return m_Bands
            End Get
        End Property

        ''' <summary>The bands as the designer adds them.</summary>
        Public ReadOnly Property BandsSerializer() As BandsCollection
            Get
                Return m_Bands
            End Get
        End Property

        Public ReadOnly Property [Override]() As UltraGridOverride
            Get
                Return m_Override
            End Get
        End Property

        Public ReadOnly Property ValueLists() As Infragistics.Win.ValueListsCollection
            Get
                Return m_ValueLists
            End Get
        End Property

        Public Property Appearance() As Infragistics.Win.Appearance
            Get
                If m_Appearance Is Nothing Then
                    m_Appearance = New Infragistics.Win.Appearance()
                    AddHandler m_Appearance.Changed, Sub(s, e) NotifyChanged()
                End If
                Return m_Appearance
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                m_Appearance = value
                If value IsNot Nothing Then AddHandler m_Appearance.Changed, Sub(s, e) NotifyChanged()
                NotifyChanged()
            End Set
        End Property

        Public Property BorderStyle() As Infragistics.Win.UIElementBorderStyle
            Get
                Return m_BorderStyle
            End Get
            Set(ByVal value As Infragistics.Win.UIElementBorderStyle)
                m_BorderStyle = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>How bands are laid out; the inner view shows the root band's rows as a flat list.</summary>
        Public Property ViewStyleBand() As ViewStyleBand
        ''' <summary>
        ''' Only stored, and it raises no change. In Infragistics it sets the space between the rows
        ''' of different bands.
        ''' </summary>
        Public Property InterBandSpacing() As Integer

        Friend Sub NotifyChanged()
            If m_Grid IsNot Nothing Then m_Grid.LayoutChanged()
        End Sub
    End Class

End Namespace
