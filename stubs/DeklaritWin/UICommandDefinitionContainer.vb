' Stand-in for the generator vendor's list of command definitions (Deklarit.Practices.CompositeUI.
' UICommandDefinitionContainer): the entries of one site, in the order they were added (a group
' may be added after its entries), and the tree that the menus and tool bars are built from.
Namespace Deklarit.Practices.CompositeUI

    Public Class UICommandDefinitionContainer
        Implements IEnumerable(Of UICommandDefinition)

        Private ReadOnly m_Owner As Object
        Private ReadOnly m_Items As New List(Of UICommandDefinition)

        Public Sub New()
        End Sub

        ''' <summary>owner: the work item or form that the entries belong to.</summary>
        Public Sub New(ByVal owner As Object)
            m_Owner = owner
        End Sub

        Public ReadOnly Property Owner() As Object
            Get
                Return m_Owner
            End Get
        End Property

        Public Sub Add(ByVal definition As UICommandDefinition)
            m_Items.Add(definition)
        End Sub

        Public Sub Add(ByVal ParamArray definitions As UICommandDefinition())
            AddRange(definitions)
        End Sub

        Public Sub Add(ByVal definitions As IEnumerable(Of UICommandDefinition))
            AddRange(definitions)
        End Sub

        Public Sub AddRange(ByVal definitions As IEnumerable(Of UICommandDefinition))
            For Each definition As UICommandDefinition In definitions
                Add(definition)
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        ''' <summary>The entries whose parent is parentPath, in the order they were added.</summary>
        Public Function GetChildren(ByVal parentPath As String) As List(Of UICommandDefinition)
            Dim result As New List(Of UICommandDefinition)
            For Each definition As UICommandDefinition In m_Items
                If String.Equals(definition.ParentPath, parentPath, StringComparison.OrdinalIgnoreCase) Then result.Add(definition)
            Next
            Return result
        End Function

        ''' <summary>The entries whose parent is no entry of this container: the tree's tops.</summary>
        Public Function GetRoots() As List(Of UICommandDefinition)
            Dim paths As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each definition As UICommandDefinition In m_Items
                paths.Add(definition.Path)
            Next
            Dim result As New List(Of UICommandDefinition)
            For Each definition As UICommandDefinition In m_Items
                If Not paths.Contains(If(definition.ParentPath, "")) Then result.Add(definition)
            Next
            Return result
        End Function

        Public Function HasChildren(ByVal definition As UICommandDefinition) As Boolean
            Return GetChildren(definition.Path).Count > 0
        End Function

        Public Function GetEnumerator() As IEnumerator(Of UICommandDefinition) Implements IEnumerable(Of UICommandDefinition).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

    End Class

End Namespace
