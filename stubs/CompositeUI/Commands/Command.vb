' Stand-in for the commands of the composite UI block (Microsoft.Practices.CompositeUI.Commands):
' a named command that runs its handlers ([CommandHandler] methods) when executed, and that the UI
' elements added for it (menu items, buttons) invoke through one of their events and follow in
' their enabled and visible state. Written from the callers.
Imports System.Reflection

Namespace Microsoft.Practices.CompositeUI.Commands

    Public Enum CommandStatus
        Enabled
        Disabled
        Unavailable
    End Enum

    ''' <summary>The method (sender As Object, e As EventArgs) runs when the named command is executed.</summary>
    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)> _
    Public Class CommandHandlerAttribute
        Inherits Attribute

        Private ReadOnly m_CommandName As String

        Public Sub New(ByVal commandName As String)
            m_CommandName = commandName
        End Sub

        Public ReadOnly Property CommandName() As String
            Get
                Return m_CommandName
            End Get
        End Property
    End Class

    Public Class Command

        Private ReadOnly m_Name As String
        Private m_Status As CommandStatus = CommandStatus.Enabled
        Private ReadOnly m_Invokers As New List(Of KeyValuePair(Of Object, EventInfo))
        Private ReadOnly m_InvokerHandlers As New List(Of [Delegate])

        ''' <summary>Raised by Execute: the command's handlers.</summary>
        Public Event ExecuteAction As EventHandler
        ''' <summary>Raised when Status changes.</summary>
        Public Event Changed As EventHandler

        Public Sub New(ByVal name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        ''' <summary>Only an enabled command runs its handlers; the invokers follow the status
        ''' (Disabled greys them, Unavailable hides them).</summary>
        Public Property Status() As CommandStatus
            Get
                Return m_Status
            End Get
            Set(ByVal value As CommandStatus)
                If value = m_Status Then Return
                m_Status = value
                For Each pair As KeyValuePair(Of Object, EventInfo) In m_Invokers
                    ApplyStatus(pair.Key)
                Next
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub Execute()
            If m_Status = CommandStatus.Enabled Then RaiseEvent ExecuteAction(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The invoker's event (for example a menu item's "Click") executes the command.</summary>
        Public Sub AddInvoker(ByVal invoker As Object, ByVal eventName As String)
            Dim ev As EventInfo = invoker.GetType().GetEvent(eventName)
            If ev Is Nothing Then Throw New ArgumentException(invoker.GetType().FullName & " has no event " & eventName & ".", "eventName")
            Dim handler As [Delegate] = [Delegate].CreateDelegate(ev.EventHandlerType, Me, GetType(Command).GetMethod("OnInvokerEvent", BindingFlags.Instance Or BindingFlags.NonPublic))
            ev.AddEventHandler(invoker, handler)
            m_Invokers.Add(New KeyValuePair(Of Object, EventInfo)(invoker, ev))
            m_InvokerHandlers.Add(handler)
            ApplyStatus(invoker)
        End Sub

        Public Sub RemoveInvoker(ByVal invoker As Object, ByVal eventName As String)
            For i As Integer = m_Invokers.Count - 1 To 0 Step -1
                If m_Invokers(i).Key Is invoker AndAlso m_Invokers(i).Value.Name = eventName Then
                    m_Invokers(i).Value.RemoveEventHandler(invoker, m_InvokerHandlers(i))
                    m_Invokers.RemoveAt(i)
                    m_InvokerHandlers.RemoveAt(i)
                End If
            Next
        End Sub

        Private Sub OnInvokerEvent(ByVal sender As Object, ByVal e As EventArgs)
            Execute()
        End Sub

        Private Sub ApplyStatus(ByVal invoker As Object)
            Dim enabled As PropertyInfo = invoker.GetType().GetProperty("Enabled", GetType(Boolean))
            If enabled IsNot Nothing AndAlso enabled.CanWrite Then enabled.SetValue(invoker, m_Status = CommandStatus.Enabled, Nothing)
            Dim visible As PropertyInfo = invoker.GetType().GetProperty("Visible", GetType(Boolean))
            If visible IsNot Nothing AndAlso visible.CanWrite Then visible.SetValue(invoker, m_Status <> CommandStatus.Unavailable, Nothing)
        End Sub
    End Class

    ''' <summary>
    ''' The commands of a work item by name. The indexer (which the CommandHandler wiring uses)
    ''' returns the command of that name from the work item or its nearest parent that has one, and
    ''' creates it in the work item otherwise; Add makes a command that belongs to this work item
    ''' alone, ahead of any parent's command of the same name.
    ''' </summary>
    Public Class CommandCollection
        Implements IEnumerable(Of KeyValuePair(Of String, Command))

        Private ReadOnly m_Owner As WorkItem
        Private ReadOnly m_Commands As New Dictionary(Of String, Command)

        Friend Sub New(ByVal owner As WorkItem)
            m_Owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Command
            Get
                Dim cmd As Command = Find(name)
                If cmd Is Nothing Then
                    cmd = New Command(name)
                    m_Commands.Add(name, cmd)
                End If
                Return cmd
            End Get
        End Property

        ''' <summary>Adds a command of this work item; its name must be new here.</summary>
        Public Function Add(ByVal command As Command) As Command
            m_Commands.Add(command.Name, command)
            Return command
        End Function

        ''' <summary>The command of that name in the work item or its parents, or Nothing.</summary>
        Public Function Find(ByVal name As String) As Command
            Dim cmd As Command = Nothing
            If m_Commands.TryGetValue(name, cmd) Then Return cmd
            If m_Owner.Parent IsNot Nothing Then Return m_Owner.Parent.Commands.Find(name)
            Return Nothing
        End Function

        ''' <summary>The command of that name in this work item only, or Nothing.</summary>
        Public Function [Get](ByVal name As String) As Command
            Dim cmd As Command = Nothing
            m_Commands.TryGetValue(name, cmd)
            Return cmd
        End Function

        Public Function Contains(ByVal name As String) As Boolean
            Return m_Commands.ContainsKey(name)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Commands.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of String, Command)) Implements IEnumerable(Of KeyValuePair(Of String, Command)).GetEnumerator
            Return New List(Of KeyValuePair(Of String, Command))(m_Commands).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
