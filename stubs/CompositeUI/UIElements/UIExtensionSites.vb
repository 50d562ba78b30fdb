' Stand-in for the UI extension sites of the composite UI block (Microsoft.Practices.CompositeUI.UIElements):
' named places of the shell (a menu, a tool strip, a panel) that work items add UI elements to
' without knowing the control behind them. Written from the callers.
Imports System.Windows.Forms

Namespace Microsoft.Practices.CompositeUI.UIElements

    ''' <summary>Adds and removes UI elements in one place of the shell.</summary>
    Public Interface IUIElementAdapter
        Function Add(ByVal uiElement As Object) As Object
        Sub Remove(ByVal uiElement As Object)
    End Interface

    ''' <summary>Menu and tool strip items in a ToolStripItemCollection (a strip's Items, a menu's DropDownItems).</summary>
    Public Class ToolStripItemCollectionUIAdapter
        Implements IUIElementAdapter

        Private ReadOnly m_Collection As ToolStripItemCollection

        Public Sub New(ByVal collection As ToolStripItemCollection)
            m_Collection = collection
        End Sub

        Public Function Add(ByVal uiElement As Object) As Object Implements IUIElementAdapter.Add
            m_Collection.Add(DirectCast(uiElement, ToolStripItem))
            Return uiElement
        End Function

        Public Sub Remove(ByVal uiElement As Object) Implements IUIElementAdapter.Remove
            m_Collection.Remove(DirectCast(uiElement, ToolStripItem))
        End Sub
    End Class

    ''' <summary>Controls in a container control.</summary>
    Public Class ControlUIAdapter
        Implements IUIElementAdapter

        Private ReadOnly m_Container As Control

        Public Sub New(ByVal container As Control)
            m_Container = container
        End Sub

        Public Function Add(ByVal uiElement As Object) As Object Implements IUIElementAdapter.Add
            m_Container.Controls.Add(DirectCast(uiElement, Control))
            Return uiElement
        End Function

        Public Sub Remove(ByVal uiElement As Object) Implements IUIElementAdapter.Remove
            m_Container.Controls.Remove(DirectCast(uiElement, Control))
        End Sub
    End Class

    ''' <summary>One registered site: the elements added through it.</summary>
    Public Class UIExtensionSite
        Implements IEnumerable(Of Object)

        Private ReadOnly m_Adapter As IUIElementAdapter
        Private ReadOnly m_Elements As New List(Of Object)

        Public Sub New(ByVal adapter As IUIElementAdapter)
            m_Adapter = adapter
        End Sub

        Public Function Add(Of TElement)(ByVal uiElement As TElement) As TElement
            Dim added As Object = m_Adapter.Add(uiElement)
            m_Elements.Add(added)
            Return DirectCast(added, TElement)
        End Function

        Public Sub Remove(ByVal uiElement As Object)
            If m_Elements.Remove(uiElement) Then m_Adapter.Remove(uiElement)
        End Sub

        Public Function Contains(ByVal uiElement As Object) As Boolean
            Return m_Elements.Contains(uiElement)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Elements.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Object) Implements IEnumerable(Of Object).GetEnumerator
            Return New List(Of Object)(m_Elements).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>The sites of a work item by name; a name is looked up in the parents too.</summary>
    Public Class UIExtensionSiteCollection

        Private ReadOnly m_Owner As WorkItem
        Private ReadOnly m_Sites As New Dictionary(Of String, UIExtensionSite)

        Friend Sub New(ByVal owner As WorkItem)
            m_Owner = owner
        End Sub

        ''' <summary>Registers a site over an adapter, a ToolStrip, a menu item, a ToolStripItemCollection
        ''' or a container control.</summary>
        Public Sub RegisterSite(ByVal siteName As String, ByVal uiElement As Object)
            Dim adapter As IUIElementAdapter = TryCast(uiElement, IUIElementAdapter)
            If adapter Is Nothing Then
                If TypeOf uiElement Is ToolStrip Then
                    adapter = New ToolStripItemCollectionUIAdapter(DirectCast(uiElement, ToolStrip).Items)
                ElseIf TypeOf uiElement Is ToolStripDropDownItem Then
                    adapter = New ToolStripItemCollectionUIAdapter(DirectCast(uiElement, ToolStripDropDownItem).DropDownItems)
                ElseIf TypeOf uiElement Is ToolStripItemCollection Then
                    adapter = New ToolStripItemCollectionUIAdapter(DirectCast(uiElement, ToolStripItemCollection))
                ElseIf TypeOf uiElement Is Control Then
                    adapter = New ControlUIAdapter(DirectCast(uiElement, Control))
                Else
                    Throw New ArgumentException("No UI adapter for " & uiElement.GetType().FullName & ".", "uiElement")
                End If
            End If
            m_Sites.Add(siteName, New UIExtensionSite(adapter))
        End Sub

        Public Sub UnregisterSite(ByVal siteName As String)
            m_Sites.Remove(siteName)
        End Sub

        Public Function Contains(ByVal siteName As String) As Boolean
            Return Find(siteName) IsNot Nothing
        End Function

        Default Public ReadOnly Property Item(ByVal siteName As String) As UIExtensionSite
            Get
                Dim site As UIExtensionSite = Find(siteName)
                If site Is Nothing Then Throw New KeyNotFoundException("No UI extension site named '" & siteName & "'.")
                Return site
            End Get
        End Property

        Private Function Find(ByVal siteName As String) As UIExtensionSite
            Dim site As UIExtensionSite = Nothing
            If m_Sites.TryGetValue(siteName, site) Then Return site
            If m_Owner.Parent IsNot Nothing Then Return m_Owner.Parent.UIExtensionSites.Find(siteName)
            Return Nothing
        End Function
    End Class

End Namespace
