' Stand-in for the Infragistics.Win value lists: named lists of (data value, display text) items
' that a grid keeps in its layout and a column shows its cells through.
Namespace Infragistics.Win

    Public Class ValueListItem
        Private m_DataValue As Object
        Private m_DisplayText As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal dataValue As Object, ByVal displayText As String)
            m_DataValue = dataValue
            m_DisplayText = displayText
        End Sub

        Public Property DataValue() As Object
            Get
                Return m_DataValue
            End Get
            Set(ByVal value As Object)
                m_DataValue = value
            End Set
        End Property

        ''' <summary>The text shown for the value; the value's own text when none is set.</summary>
        Public Property DisplayText() As String
            Get
                If m_DisplayText Is Nothing AndAlso m_DataValue IsNot Nothing Then Return m_DataValue.ToString()
                Return m_DisplayText
            End Get
            Set(ByVal value As String)
                m_DisplayText = value
            End Set
        End Property

        Public Property Tag() As Object

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    Public Class ValueListItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueListItem)

        Public Overloads Function Add(ByVal dataValue As Object, ByVal displayText As String) As ValueListItem
            Dim item As New ValueListItem(dataValue, displayText)
            Add(item)
            Return item
        End Function
    End Class

    Public Class ValueList
        Private ReadOnly m_Items As New ValueListItemsCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key() As String
        Public Property Tag() As Object

        Public ReadOnly Property ValueListItems() As ValueListItemsCollection
            Get
                Return m_Items
            End Get
        End Property

        ''' <summary>The display text of the item holding the value, or Nothing when no item holds it.</summary>
        Public Function GetText(ByVal dataValue As Object) As String
            For Each item As ValueListItem In m_Items
                If Object.Equals(item.DataValue, dataValue) OrElse (item.DataValue IsNot Nothing AndAlso dataValue IsNot Nothing AndAlso item.DataValue.ToString() = dataValue.ToString()) Then
                    Return item.DisplayText
                End If
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>The value lists of a grid layout, by key.</summary>
    Public Class ValueListsCollection
        Implements IEnumerable

        Private ReadOnly m_Lists As New List(Of ValueList)

        Public Function Add(ByVal key As String) As ValueList
            If Exists(key) Then Throw New ArgumentException("A value list with the key '" & key & "' already exists.")
            Dim list As New ValueList(key)
            m_Lists.Add(list)
            Return list
        End Function

        Public Function Exists(ByVal key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Public Sub Remove(ByVal key As String)
            Dim list As ValueList = Find(key)
            If list IsNot Nothing Then m_Lists.Remove(list)
        End Sub

        Public Sub Remove(ByVal list As ValueList)
            m_Lists.Remove(list)
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As ValueList
            Get
                Dim list As ValueList = Find(key)
                If list Is Nothing Then Throw New ArgumentException("No value list has the key '" & key & "'.")
                Return list
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ValueList
            Get
                Return m_Lists(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Lists.Count
            End Get
        End Property

        Private Function Find(ByVal key As String) As ValueList
            For Each list As ValueList In m_Lists
                If String.Equals(list.Key, key, StringComparison.OrdinalIgnoreCase) Then Return list
            Next
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Lists.GetEnumerator()
        End Function
    End Class

End Namespace
