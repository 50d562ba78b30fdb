' Stand-in for the collections of a work item in the composite UI block (ManagedObjectCollection,
' ServiceCollection): typed views on the objects a work item holds, and its services with lookup
' through the parent work items. Written from the callers.
Imports Microsoft.Practices.ObjectBuilder

Namespace Microsoft.Practices.CompositeUI.Collections

    ''' <summary>
    ''' The objects of type TItem that a work item holds, by ID. Add and AddNew store the object in
    ''' the work item and build it up (injection, events, commands). Collections made with searchUp
    ''' look an ID up in the parent work items when the work item itself lacks it.
    ''' </summary>
    Public Class ManagedObjectCollection(Of TItem)
        Implements IEnumerable(Of KeyValuePair(Of String, TItem))

        Private ReadOnly m_Owner As WorkItem
        Private ReadOnly m_SearchUp As Boolean
        Private ReadOnly m_ParentCollection As Func(Of WorkItem, ManagedObjectCollection(Of TItem))
        Private ReadOnly m_Filter As Func(Of Object, Boolean)

        Friend Sub New(ByVal owner As WorkItem, ByVal searchUp As Boolean, ByVal parentCollection As Func(Of WorkItem, ManagedObjectCollection(Of TItem)), ByVal filter As Func(Of Object, Boolean))
            m_Owner = owner
            m_SearchUp = searchUp
            m_ParentCollection = parentCollection
            m_Filter = filter
        End Sub

        Private Function Accepts(ByVal item As Object) As Boolean
            Return TypeOf item Is TItem AndAlso (m_Filter Is Nothing OrElse m_Filter(item))
        End Function

        Public Function Add(ByVal item As TItem) As TItem
            Return Add(item, Nothing)
        End Function

        Public Function Add(ByVal item As TItem, ByVal id As String) As TItem
            m_Owner.AddItem(item, id)
            Return item
        End Function

        Public Function AddNew(Of T As TItem)() As T
            Return AddNew(Of T)(Nothing)
        End Function

        Public Function AddNew(Of T As TItem)(ByVal id As String) As T
            Return DirectCast(m_Owner.AddNewItem(GetType(T), id), T)
        End Function

        Public Function AddNew(ByVal typeToBuild As Type) As TItem
            Return AddNew(typeToBuild, Nothing)
        End Function

        Public Function AddNew(ByVal typeToBuild As Type, ByVal id As String) As TItem
            Return DirectCast(m_Owner.AddNewItem(typeToBuild, id), TItem)
        End Function

        ''' <summary>The object stored under id, or Nothing.</summary>
        Public Function [Get](ByVal id As String) As TItem
            Dim item As Object = m_Owner.LocalGet(id)
            If item IsNot Nothing AndAlso Accepts(item) Then Return DirectCast(item, TItem)
            If m_SearchUp AndAlso m_Owner.Parent IsNot Nothing Then Return m_ParentCollection(m_Owner.Parent).Get(id)
            Return Nothing
        End Function

        ''' <summary>The object stored under id when it is a T, else Nothing.</summary>
        Public Function [Get](Of T As TItem)(ByVal id As String) As T
            Dim item As Object = [Get](id)
            If TypeOf item Is T Then Return DirectCast(item, T)
            Return Nothing
        End Function

        Default Public ReadOnly Property Item(ByVal id As String) As TItem
            Get
                Return [Get](id)
            End Get
        End Property

        Public Function Contains(ByVal id As String) As Boolean
            Dim item As Object = m_Owner.LocalGet(id)
            Return item IsNot Nothing AndAlso Accepts(item)
        End Function

        Public Function ContainsObject(ByVal item As TItem) As Boolean
            Return Accepts(item) AndAlso m_Owner.LocalContains(item)
        End Function

        ''' <summary>Takes the object out of the work item and undoes its wiring.</summary>
        Public Sub Remove(ByVal item As TItem)
            m_Owner.RemoveItem(item)
        End Sub

        Public Function FindByType(Of T)() As ICollection(Of T)
            Dim result As New List(Of T)
            For Each pair As KeyValuePair(Of String, TItem) In Me
                If TypeOf pair.Value Is T Then result.Add(DirectCast(CObj(pair.Value), T))
            Next
            Return result
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Dim n As Integer = 0
                For Each pair As KeyValuePair(Of String, TItem) In Me
                    n += 1
                Next
                Return n
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of String, TItem)) Implements IEnumerable(Of KeyValuePair(Of String, TItem)).GetEnumerator
            Dim result As New List(Of KeyValuePair(Of String, TItem))
            For Each pair As KeyValuePair(Of String, Object) In m_Owner.LocalPairs()
                If Accepts(pair.Value) Then result.Add(New KeyValuePair(Of String, TItem)(pair.Key, DirectCast(pair.Value, TItem)))
            Next
            Return result.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace

Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' The services of a work item by the type they are registered as. Get looks in the work item,
    ''' then in its parents. Adding under a type already registered here replaces the service.
    ''' </summary>
    Public Class ServiceCollection

        Private ReadOnly m_Owner As WorkItem
        Private ReadOnly m_Services As New Dictionary(Of Type, Object)

        Friend Sub New(ByVal owner As WorkItem)
            m_Owner = owner
        End Sub

        Public Sub Add(ByVal serviceType As Type, ByVal serviceInstance As Object)
            If serviceType Is Nothing Then Throw New ArgumentNullException("serviceType")
            If serviceInstance Is Nothing Then Throw New ArgumentNullException("serviceInstance")
            m_Services(serviceType) = serviceInstance
        End Sub

        Public Sub Add(Of TService)(ByVal serviceInstance As TService)
            Add(GetType(TService), serviceInstance)
        End Sub

        ''' <summary>Builds a new TService in the work item and registers it as TService.</summary>
        Public Function AddNew(Of TService)() As TService
            Return AddNew(Of TService, TService)()
        End Function

        ''' <summary>Builds a new TService in the work item and registers it as TRegisterAs.</summary>
        Public Function AddNew(Of TService, TRegisterAs)() As TService
            Dim service As Object = Builder.Default.BuildUp(m_Owner, GetType(TService), Nothing, Nothing)
            Add(GetType(TRegisterAs), service)
            Return DirectCast(service, TService)
        End Function

        ''' <summary>The service registered as serviceType here or in a parent, or Nothing.</summary>
        Public Function [Get](ByVal serviceType As Type) As Object
            Dim service As Object = Nothing
            If m_Services.TryGetValue(serviceType, service) Then Return service
            If m_Owner.Parent IsNot Nothing Then Return m_Owner.Parent.Services.Get(serviceType)
            Return Nothing
        End Function

        Public Function [Get](Of TService)() As TService
            Return DirectCast([Get](GetType(TService)), TService)
        End Function

        ''' <summary>As Get; with ensureExists a missing service raises ServiceMissingException.</summary>
        Public Function [Get](Of TService)(ByVal ensureExists As Boolean) As TService
            Dim service As Object = [Get](GetType(TService))
            If service Is Nothing AndAlso ensureExists Then Throw New ServiceMissingException(GetType(TService))
            Return DirectCast(service, TService)
        End Function

        Public Function Contains(ByVal serviceType As Type) As Boolean
            Return [Get](serviceType) IsNot Nothing
        End Function

        Public Sub Remove(ByVal serviceType As Type)
            m_Services.Remove(serviceType)
        End Sub
    End Class

    Public Class ServiceMissingException
        Inherits Exception

        Public Sub New(ByVal serviceType As Type)
            MyBase.New("No service of type " & serviceType.FullName & " is registered in the work item or its parents.")
        End Sub
    End Class

End Namespace
