' Stand-in for the injection attributes and the build-up strategies of the composite UI block:
' [ServiceDependency], [State], [CreateNew] on properties, [EventSubscription] / [EventPublication]
' wiring to the event broker and [CommandHandler] wiring to the work item's commands. Written from
' the callers.
Imports System.Reflection
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.ObjectBuilder

Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' The property receives the service registered as Type (the property's type when not given)
    ''' in the work item or its parents; a property of a work item type receives the work item the
    ''' object is built into. A missing service leaves the property unset unless Required.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Parameter)> _
    Public Class ServiceDependencyAttribute
        Inherits Attribute

        Private m_Type As Type
        Private m_Required As Boolean

        Public Property [Type]() As Type
            Get
                Return m_Type
            End Get
            Set(ByVal value As Type)
                m_Type = value
            End Set
        End Property

        Public Property Required() As Boolean
            Get
                Return m_Required
            End Get
            Set(ByVal value As Boolean)
                m_Required = value
            End Set
        End Property
    End Class

    ''' <summary>The property receives the work item's State value under the key (the property name
    ''' when not given).</summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Parameter)> _
    Public Class StateAttribute
        Inherits Attribute

        Private ReadOnly m_StateKey As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal stateKey As String)
            m_StateKey = stateKey
        End Sub

        Public ReadOnly Property StateKey() As String
            Get
                Return m_StateKey
            End Get
        End Property
    End Class

    ''' <summary>A work item built into another becomes its child, and the context of its own injections.</summary>
    Public Class WorkItemStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            Dim child As WorkItem = TryCast(existing, WorkItem)
            If child IsNot Nothing AndAlso child IsNot context.WorkItem AndAlso context.WorkItem IsNot Nothing Then
                child.AttachTo(context.WorkItem, idToBuild)
                context.WorkItem = child
            End If
            Return existing
        End Function
    End Class

    ''' <summary>Sets the public properties marked ServiceDependency, CreateNew or State.</summary>
    Public Class PropertyInjectionStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            Dim workItem As WorkItem = context.WorkItem
            If existing Is Nothing OrElse workItem Is Nothing Then Return existing
            For Each prop As PropertyInfo In existing.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public)
                If Not prop.CanWrite OrElse prop.GetIndexParameters().Length > 0 Then Continue For
                Dim dependency As ServiceDependencyAttribute = CType(Attribute.GetCustomAttribute(prop, GetType(ServiceDependencyAttribute), True), ServiceDependencyAttribute)
                If dependency IsNot Nothing Then
                    Dim serviceType As Type = If(dependency.Type, prop.PropertyType)
                    Dim service As Object
                    If GetType(WorkItem).IsAssignableFrom(serviceType) AndAlso serviceType.IsInstanceOfType(workItem) Then
                        service = workItem
                    Else
                        service = workItem.Services.Get(serviceType)
                    End If
                    If service Is Nothing AndAlso dependency.Required Then Throw New ServiceMissingException(serviceType)
                    If service IsNot Nothing Then SetValue(prop, existing, service)
                End If
                If Attribute.IsDefined(prop, GetType(CreateNewAttribute), True) Then
                    SetValue(prop, existing, workItem.Items.AddNew(prop.PropertyType))
                End If
                Dim stateAttr As StateAttribute = CType(Attribute.GetCustomAttribute(prop, GetType(StateAttribute), True), StateAttribute)
                If stateAttr IsNot Nothing Then
                    Dim value As Object = workItem.State(If(stateAttr.StateKey, prop.Name))
                    If value IsNot Nothing Then SetValue(prop, existing, value)
                End If
            Next
            Return existing
        End Function

        ''' <summary>Sets the property; a setter's own exception reaches the caller as it is.</summary>
        Private Shared Sub SetValue(ByVal prop As PropertyInfo, ByVal target As Object, ByVal value As Object)
            Try
                prop.SetValue(target, value, Nothing)
            Catch ex As TargetInvocationException
                System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Subscribes the methods marked EventSubscription to their topic and publishes through their
    ''' topic the events marked EventPublication; tear-down removes both.
    ''' </summary>
    Public Class EventBrokerStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            If existing Is Nothing OrElse context.WorkItem Is Nothing Then Return existing
            Dim topics As EventTopicCollection = context.WorkItem.EventTopics
            For Each method As MethodInfo In existing.GetType().GetMethods(Flags)
                For Each subscription As EventSubscriptionAttribute In method.GetCustomAttributes(GetType(EventSubscriptionAttribute), True)
                    topics(subscription.Topic).AddSubscription(existing, method, subscription.Thread)
                Next
            Next
            For Each ev As EventInfo In existing.GetType().GetEvents(Flags)
                For Each publication As EventPublicationAttribute In ev.GetCustomAttributes(GetType(EventPublicationAttribute), True)
                    topics(publication.Topic).AddPublication(existing, ev.Name)
                Next
            Next
            Return existing
        End Function

        Public Overrides Sub TearDown(ByVal context As IBuilderContext, ByVal item As Object)
            If context.WorkItem Is Nothing Then Return
            For Each pair As KeyValuePair(Of String, EventTopic) In context.WorkItem.EventTopics
                pair.Value.RemoveSubscriber(item)
                pair.Value.RemovePublisher(item)
            Next
        End Sub
    End Class

    ''' <summary>Hooks the methods marked CommandHandler to the work item's command of that name.</summary>
    Public Class CommandStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            If existing Is Nothing OrElse context.WorkItem Is Nothing Then Return existing
            For Each method As MethodInfo In existing.GetType().GetMethods(Flags)
                For Each handler As CommandHandlerAttribute In method.GetCustomAttributes(GetType(CommandHandlerAttribute), True)
                    AddHandler context.WorkItem.Commands(handler.CommandName).ExecuteAction, CreateHandler(existing, method)
                Next
            Next
            Return existing
        End Function

        Public Overrides Sub TearDown(ByVal context As IBuilderContext, ByVal item As Object)
            If context.WorkItem Is Nothing Then Return
            For Each method As MethodInfo In item.GetType().GetMethods(Flags)
                For Each handler As CommandHandlerAttribute In method.GetCustomAttributes(GetType(CommandHandlerAttribute), True)
                    Dim cmd As Command = context.WorkItem.Commands.Find(handler.CommandName)
                    If cmd IsNot Nothing Then RemoveHandler cmd.ExecuteAction, CreateHandler(item, method)
                Next
            Next
        End Sub

        Private Shared Function CreateHandler(ByVal target As Object, ByVal method As MethodInfo) As EventHandler
            Return CType([Delegate].CreateDelegate(GetType(EventHandler), target, method), EventHandler)
        End Function
    End Class

End Namespace
