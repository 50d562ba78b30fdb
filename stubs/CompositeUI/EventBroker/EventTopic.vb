' Stand-in for the event broker of the composite UI block (Microsoft.Practices.CompositeUI.EventBroker):
' topics named by a string; firing a topic, directly or through an event marked [EventPublication],
' calls every method subscribed to the same topic string with [EventSubscription], on the thread the
' subscription asks for. Written from the callers.
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

Namespace Microsoft.Practices.CompositeUI.EventBroker

    Public Enum ThreadOption
        ''' <summary>On the publisher's thread.</summary>
        Publisher
        ''' <summary>On the thread that built the subscriber (the UI thread).</summary>
        UserInterface
        ''' <summary>On a thread-pool thread.</summary>
        Background
    End Enum

    ''' <summary>The method (sender As Object, e As EventArgs or a subclass) receives every firing of the topic.</summary>
    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)> _
    Public Class EventSubscriptionAttribute
        Inherits Attribute

        Private ReadOnly m_Topic As String
        Private m_Thread As ThreadOption = ThreadOption.Publisher

        Public Sub New(ByVal topic As String)
            m_Topic = topic
        End Sub

        Public ReadOnly Property Topic() As String
            Get
                Return m_Topic
            End Get
        End Property

        Public Property Thread() As ThreadOption
            Get
                Return m_Thread
            End Get
            Set(ByVal value As ThreadOption)
                m_Thread = value
            End Set
        End Property
    End Class

    ''' <summary>Raising the event fires the topic.</summary>
    <AttributeUsage(AttributeTargets.Event, AllowMultiple:=True)> _
    Public Class EventPublicationAttribute
        Inherits Attribute

        Private ReadOnly m_Topic As String

        Public Sub New(ByVal topic As String)
            m_Topic = topic
        End Sub

        Public ReadOnly Property Topic() As String
            Get
                Return m_Topic
            End Get
        End Property
    End Class

    Public Class EventTopic

        Private Class Subscription
            ''' <summary>
            ''' The subscriber is held by a strong reference, so it stays alive until
            ''' RemoveSubscriber is called. The composite UI block keeps subscribers through weak
            ''' references.
            ''' </summary>
            Public Subscriber As Object
            Public Method As MethodInfo
            Public Thread As ThreadOption
            Public Context As SynchronizationContext
        End Class

        Private Class Publication
            Public Publisher As Object
            Public EventInfo As EventInfo
            Public Handler As [Delegate]
        End Class

        Private ReadOnly m_Name As String
        Private ReadOnly m_Subscriptions As New List(Of Subscription)
        Private ReadOnly m_Publications As New List(Of Publication)

        Public Sub New(ByVal name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property SubscriptionCount() As Integer
            Get
                Return m_Subscriptions.Count
            End Get
        End Property

        Public Sub AddSubscription(ByVal subscriber As Object, ByVal method As MethodInfo, ByVal thread As ThreadOption)
            Dim s As New Subscription()
            s.Subscriber = subscriber
            s.Method = method
            s.Thread = thread
            s.Context = SynchronizationContext.Current
            m_Subscriptions.Add(s)
        End Sub

        Public Sub RemoveSubscriber(ByVal subscriber As Object)
            m_Subscriptions.RemoveAll(Function(s As Subscription) s.Subscriber Is subscriber)
        End Sub

        ''' <summary>The publisher's event of that name fires the topic.</summary>
        Public Sub AddPublication(ByVal publisher As Object, ByVal eventName As String)
            Dim p As New Publication()
            p.Publisher = publisher
            p.EventInfo = publisher.GetType().GetEvent(eventName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            p.Handler = [Delegate].CreateDelegate(p.EventInfo.EventHandlerType, Me, GetType(EventTopic).GetMethod("OnPublisherEvent", BindingFlags.Instance Or BindingFlags.NonPublic))
            p.EventInfo.GetAddMethod(True).Invoke(publisher, New Object() {p.Handler})
            m_Publications.Add(p)
        End Sub

        Public Sub RemovePublisher(ByVal publisher As Object)
            For Each p As Publication In m_Publications.FindAll(Function(x As Publication) x.Publisher Is publisher)
                p.EventInfo.GetRemoveMethod(True).Invoke(publisher, New Object() {p.Handler})
                m_Publications.Remove(p)
            Next
        End Sub

        Private Sub OnPublisherEvent(ByVal sender As Object, ByVal e As EventArgs)
            Fire(sender, e)
        End Sub

        ''' <summary>Calls every subscription of the topic with sender and e.</summary>
        Public Sub Fire(ByVal sender As Object, ByVal e As EventArgs)
            ' Subscribers run in the order they subscribed, for every firing regardless of work
            ' item or scope. When a subscriber called on the firing thread throws, its own
            ' exception ends the loop and the later subscribers are skipped. The composite UI
            ' block's Fire takes a work item and a publication scope. It runs every subscriber and
            ' then throws one EventTopicException that gathers their exceptions.
            For Each s As Subscription In m_Subscriptions.ToArray()
                Dim target As Subscription = s
                Select Case s.Thread
                    Case ThreadOption.Background
                        ThreadPool.QueueUserWorkItem(Sub(state As Object) Invoke(target, sender, e))
                    Case ThreadOption.UserInterface
                        If s.Context IsNot Nothing AndAlso SynchronizationContext.Current IsNot s.Context Then
                            s.Context.Send(Sub(state As Object) Invoke(target, sender, e), Nothing)
                        Else
                            Invoke(s, sender, e)
                        End If
                    Case Else
                        Invoke(s, sender, e)
                End Select
            Next
        End Sub

        Private Shared Sub Invoke(ByVal s As Subscription, ByVal sender As Object, ByVal e As EventArgs)
            Try
                s.Method.Invoke(s.Subscriber, New Object() {sender, e})
            Catch ex As TargetInvocationException
                ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
        End Sub
    End Class

    ''' <summary>The topics by name; the indexer creates a topic on first use.</summary>
    Public Class EventTopicCollection
        Implements IEnumerable(Of KeyValuePair(Of String, EventTopic))

        Private ReadOnly m_Topics As New Dictionary(Of String, EventTopic)

        Default Public ReadOnly Property Item(ByVal topic As String) As EventTopic
            Get
                Dim t As EventTopic = Nothing
                If Not m_Topics.TryGetValue(topic, t) Then
                    t = New EventTopic(topic)
                    m_Topics.Add(topic, t)
                End If
                Return t
            End Get
        End Property

        Public Function Contains(ByVal topic As String) As Boolean
            Return m_Topics.ContainsKey(topic)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Topics.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of String, EventTopic)) Implements IEnumerable(Of KeyValuePair(Of String, EventTopic)).GetEnumerator
            Return New List(Of KeyValuePair(Of String, EventTopic))(m_Topics).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
