' Stand-in for Microsoft.Practices.CompositeUI.WorkItem (composite UI block): a container of the
' objects, services, child work items, workspaces, commands and state that make up one use case.
' Objects added to it are built up by the object builder (see ObjectBuilder/Builder.vb). Written
' from the callers.
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI.Collections
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.UIElements
Imports Microsoft.Practices.ObjectBuilder

Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' Inactive until run or activated; Active while it holds the user's focus (activating a work
    ''' item deactivates its active siblings); Terminated for good.
    ''' </summary>
    Public Enum WorkItemStatus
        Inactive = 0
        Active = 1
        Terminated = 2
    End Enum

    Public Class WorkItem

        Private m_Parent As WorkItem
        Private m_ID As String = Guid.NewGuid().ToString()
        Private m_Status As WorkItemStatus = WorkItemStatus.Inactive
        ' Every object of the work item under its ID; the typed collections are views on it.
        Private ReadOnly m_Locator As New Dictionary(Of String, Object)
        Private ReadOnly m_Items As ManagedObjectCollection(Of Object)
        Private ReadOnly m_WorkItems As ManagedObjectCollection(Of WorkItem)
        Private ReadOnly m_Workspaces As ManagedObjectCollection(Of IWorkspace)
        Private ReadOnly m_SmartParts As ManagedObjectCollection(Of Object)
        Private ReadOnly m_Services As ServiceCollection
        Private ReadOnly m_State As New State()
        Private ReadOnly m_Commands As CommandCollection
        Private ReadOnly m_EventTopics As EventTopicCollection
        Private ReadOnly m_UIExtensionSites As UIExtensionSiteCollection

        Public Event RunStarted As EventHandler
        Public Event Activated As EventHandler
        Public Event Deactivated As EventHandler
        Public Event Terminating As EventHandler
        Public Event Terminated As EventHandler

        Public Sub New()
            m_Items = New ManagedObjectCollection(Of Object)(Me, False, Nothing, Nothing)
            m_WorkItems = New ManagedObjectCollection(Of WorkItem)(Me, False, Nothing, Nothing)
            m_Workspaces = New ManagedObjectCollection(Of IWorkspace)(Me, True, Function(w As WorkItem) w.Workspaces, Nothing)
            m_SmartParts = New ManagedObjectCollection(Of Object)(Me, False, Nothing, _
                Function(o As Object) o.GetType().IsDefined(GetType(SmartPartAttribute), True))
            m_Services = New ServiceCollection(Me)
            m_Commands = New CommandCollection(Me)
            m_EventTopics = New EventTopicCollection()
            m_UIExtensionSites = New UIExtensionSiteCollection(Me)
        End Sub

#Region " Properties "

        Public ReadOnly Property ID() As String
            Get
                Return m_ID
            End Get
        End Property

        Public ReadOnly Property Parent() As WorkItem
            Get
                Return m_Parent
            End Get
        End Property

        Public ReadOnly Property RootWorkItem() As WorkItem
            Get
                Dim w As WorkItem = Me
                While w.m_Parent IsNot Nothing
                    w = w.m_Parent
                End While
                Return w
            End Get
        End Property

        Public ReadOnly Property Status() As WorkItemStatus
            Get
                Return m_Status
            End Get
        End Property

        Public ReadOnly Property Items() As ManagedObjectCollection(Of Object)
            Get
                Return m_Items
            End Get
        End Property

        Public ReadOnly Property WorkItems() As ManagedObjectCollection(Of WorkItem)
            Get
                Return m_WorkItems
            End Get
        End Property

        ''' <summary>Looked up by ID in this work item, then in its parents (the shell's "main").</summary>
        Public ReadOnly Property Workspaces() As ManagedObjectCollection(Of IWorkspace)
            Get
                Return m_Workspaces
            End Get
        End Property

        ''' <summary>The items whose class carries the SmartPart attribute.</summary>
        Public ReadOnly Property SmartParts() As ManagedObjectCollection(Of Object)
            Get
                Return m_SmartParts
            End Get
        End Property

        Public ReadOnly Property Services() As ServiceCollection
            Get
                Return m_Services
            End Get
        End Property

        Public ReadOnly Property State() As State
            Get
                Return m_State
            End Get
        End Property

        Public ReadOnly Property Commands() As CommandCollection
            Get
                Return m_Commands
            End Get
        End Property

        ''' <summary>Topics are shared by the whole work item tree: they are kept by the root.</summary>
        Public ReadOnly Property EventTopics() As EventTopicCollection
            Get
                Return RootWorkItem.m_EventTopics
            End Get
        End Property

        ''' <summary>Sites are looked up by name in this work item, then in its parents.</summary>
        Public ReadOnly Property UIExtensionSites() As UIExtensionSiteCollection
            Get
                Return m_UIExtensionSites
            End Get
        End Property

#End Region

#Region " Life cycle "

        ''' <summary>Starts the work item (OnRunStarted) and activates it.</summary>
        Public Sub Run()
            If m_Status = WorkItemStatus.Terminated Then Throw New InvalidOperationException("The work item is terminated.")
            OnRunStarted()
            Activate()
        End Sub

        Protected Overridable Sub OnRunStarted()
            RaiseEvent RunStarted(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Makes this work item and its parents active, and its active siblings inactive.</summary>
        Public Sub Activate()
            If m_Status = WorkItemStatus.Terminated Then Return
            If m_Parent IsNot Nothing Then
                For Each sibling As WorkItem In m_Parent.ChildWorkItems()
                    If sibling IsNot Me AndAlso sibling.m_Status = WorkItemStatus.Active Then sibling.Deactivate()
                Next
                m_Parent.Activate()
            End If
            If m_Status <> WorkItemStatus.Active Then
                m_Status = WorkItemStatus.Active
                OnActivated()
            End If
        End Sub

        Protected Overridable Sub OnActivated()
            RaiseEvent Activated(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Makes this work item and its active children inactive.</summary>
        Public Sub Deactivate()
            If m_Status <> WorkItemStatus.Active Then Return
            For Each child As WorkItem In ChildWorkItems()
                child.Deactivate()
            Next
            m_Status = WorkItemStatus.Inactive
            OnDeactivated()
        End Sub

        Protected Overridable Sub OnDeactivated()
            RaiseEvent Deactivated(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Terminates the child work items, closes this work item's smart parts in the workspaces,
        ''' undoes the wiring of its items, disposes them and leaves the parent's Items.
        ''' </summary>
        Public Sub Terminate()
            If m_Status = WorkItemStatus.Terminated Then Return
            OnTerminating()
            For Each child As WorkItem In ChildWorkItems()
                child.Terminate()
            Next
            CloseSmartParts()
            For Each pair As KeyValuePair(Of String, Object) In New List(Of KeyValuePair(Of String, Object))(m_Locator)
                m_Locator.Remove(pair.Key)
                Builder.Default.TearDown(Me, pair.Value)
                Dim disposable As IDisposable = TryCast(pair.Value, IDisposable)
                If disposable IsNot Nothing Then disposable.Dispose()
            Next
            If m_Parent IsNot Nothing Then
                m_Parent.RemoveFromLocator(Me)
                Builder.Default.TearDown(m_Parent, Me)
            End If
            m_Status = WorkItemStatus.Terminated
            RaiseEvent Terminated(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnTerminating()
            RaiseEvent Terminating(Me, EventArgs.Empty)
        End Sub

        Private Sub CloseSmartParts()
            Dim w As WorkItem = Me
            While w IsNot Nothing
                For Each ws As IWorkspace In w.LocalOfType(Of IWorkspace)()
                    For Each smartPart As Object In New List(Of Object)(ws.SmartParts)
                        If m_Locator.ContainsValue(smartPart) Then ws.Close(smartPart)
                    Next
                Next
                w = w.m_Parent
            End While
        End Sub

#End Region

#Region " Object store (used by the collections and the builder) "

        Friend Function LocalGet(ByVal id As String) As Object
            Dim item As Object = Nothing
            If id IsNot Nothing AndAlso m_Locator.TryGetValue(id, item) Then Return item
            Return Nothing
        End Function

        Friend Function LocalContains(ByVal item As Object) As Boolean
            Return m_Locator.ContainsValue(item)
        End Function

        Friend Function LocalPairs() As List(Of KeyValuePair(Of String, Object))
            Return New List(Of KeyValuePair(Of String, Object))(m_Locator)
        End Function

        Friend Function LocalOfType(Of T)() As List(Of T)
            Dim result As New List(Of T)
            For Each item As Object In m_Locator.Values
                If TypeOf item Is T Then result.Add(DirectCast(item, T))
            Next
            Return result
        End Function

        Private Function ChildWorkItems() As List(Of WorkItem)
            Return LocalOfType(Of WorkItem)()
        End Function

        ''' <summary>Stores item under id (a new one when Nothing) and builds it up in this work item.</summary>
        Friend Function AddItem(ByVal item As Object, ByVal id As String) As Object
            If item Is Nothing Then Throw New ArgumentNullException("item")
            If m_Status = WorkItemStatus.Terminated Then Throw New InvalidOperationException("The work item is terminated.")
            If id Is Nothing Then id = Guid.NewGuid().ToString()
            If m_Locator.ContainsKey(id) Then Throw New ArgumentException("An item with the ID '" & id & "' is already in the work item.", "id")
            m_Locator.Add(id, item)
            Try
                Builder.Default.BuildUp(Me, item.GetType(), item, id)
            Catch
                m_Locator.Remove(id)
                Throw
            End Try
            Dim ws As IWorkspace = TryCast(item, IWorkspace)
            If ws IsNot Nothing Then AddHandler ws.SmartPartActivated, AddressOf OnWorkspaceSmartPartActivated
            Return item
        End Function

        Friend Function AddNewItem(ByVal typeToBuild As Type, ByVal id As String) As Object
            Return AddItem(Construction.CreateInstance(typeToBuild), id)
        End Function

        Friend Sub RemoveItem(ByVal item As Object)
            If RemoveFromLocator(item) Then
                Dim ws As IWorkspace = TryCast(item, IWorkspace)
                If ws IsNot Nothing Then RemoveHandler ws.SmartPartActivated, AddressOf OnWorkspaceSmartPartActivated
                Builder.Default.TearDown(Me, item)
            End If
        End Sub

        Private Function RemoveFromLocator(ByVal item As Object) As Boolean
            For Each pair As KeyValuePair(Of String, Object) In m_Locator
                If pair.Value Is item Then
                    m_Locator.Remove(pair.Key)
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Called by the builder when this work item is built into parent.</summary>
        Friend Sub AttachTo(ByVal parent As WorkItem, ByVal id As String)
            m_Parent = parent
            If id IsNot Nothing Then m_ID = id
        End Sub

        ''' <summary>A smart part activated in a workspace activates the work item that holds it.</summary>
        Private Sub OnWorkspaceSmartPartActivated(ByVal sender As Object, ByVal e As WorkspaceEventArgs)
            Dim owner As WorkItem = RootWorkItem.FindOwner(e.SmartPart)
            If owner IsNot Nothing Then owner.Activate()
        End Sub

        ''' <summary>The deepest work item of this tree whose Items hold item.</summary>
        Private Function FindOwner(ByVal item As Object) As WorkItem
            For Each child As WorkItem In ChildWorkItems()
                Dim found As WorkItem = child.FindOwner(item)
                If found IsNot Nothing Then Return found
            Next
            If m_Locator.ContainsValue(item) Then Return Me
            Return Nothing
        End Function

#End Region

    End Class

    ''' <summary>Named values of a work item; a missing key reads as Nothing.</summary>
    Public Class State

        Private ReadOnly m_Values As New Dictionary(Of String, Object)

        Default Public Property Item(ByVal key As String) As Object
            Get
                Dim value As Object = Nothing
                m_Values.TryGetValue(key, value)
                Return value
            End Get
            Set(ByVal value As Object)
                m_Values(key) = value
            End Set
        End Property

        Public Function Contains(ByVal key As String) As Boolean
            Return m_Values.ContainsKey(key)
        End Function

        Public Sub Remove(ByVal key As String)
            m_Values.Remove(key)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Values.Count
            End Get
        End Property
    End Class

    ''' <summary>Base of the controllers: the work item is injected when the controller is built.</summary>
    Public Class Controller

        Private m_WorkItem As WorkItem

        <ServiceDependency()> _
        Public Property WorkItem() As WorkItem
            Get
                Return m_WorkItem
            End Get
            Set(ByVal value As WorkItem)
                m_WorkItem = value
            End Set
        End Property

        Protected ReadOnly Property State() As State
            Get
                Return m_WorkItem.State
            End Get
        End Property
    End Class

End Namespace
