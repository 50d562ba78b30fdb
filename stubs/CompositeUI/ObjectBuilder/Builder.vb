' Stand-in for Microsoft.Practices.ObjectBuilder (the object builder under the composite UI block):
' a builder that creates an object or takes an existing one and runs it through an ordered list of
' strategies (creation, injection, event and command wiring). Other stand-ins extend the build-up by
' adding their own strategy to Builder.Default.Strategies. Written from the callers.
Imports System.Reflection
Imports Microsoft.Practices.CompositeUI

Namespace Microsoft.Practices.ObjectBuilder

    ''' <summary>What a strategy sees of the build under way.</summary>
    Public Interface IBuilderContext
        ReadOnly Property Builder() As Builder
        ''' <summary>The work item the object is built into. A strategy may switch it (a work item
        ''' being built becomes the context of its own injections).</summary>
        Property WorkItem() As WorkItem
    End Interface

    Public Class BuilderContext
        Implements IBuilderContext

        Private ReadOnly m_Builder As Builder
        Private m_WorkItem As WorkItem

        Public Sub New(ByVal builder As Builder, ByVal workItem As WorkItem)
            m_Builder = builder
            m_WorkItem = workItem
        End Sub

        Public ReadOnly Property Builder() As Builder Implements IBuilderContext.Builder
            Get
                Return m_Builder
            End Get
        End Property

        Public Property WorkItem() As WorkItem Implements IBuilderContext.WorkItem
            Get
                Return m_WorkItem
            End Get
            Set(ByVal value As WorkItem)
                m_WorkItem = value
            End Set
        End Property
    End Class

    ''' <summary>One step of the build-up. BuildUp returns the object that the next step receives.</summary>
    Public Interface IBuilderStrategy
        Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
        Sub TearDown(ByVal context As IBuilderContext, ByVal item As Object)
    End Interface

    Public MustInherit Class BuilderStrategy
        Implements IBuilderStrategy

        Public Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

        Public Overridable Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object Implements IBuilderStrategy.BuildUp
            Return existing
        End Function

        Public Overridable Sub TearDown(ByVal context As IBuilderContext, ByVal item As Object) Implements IBuilderStrategy.TearDown
        End Sub
    End Class

    ''' <summary>
    ''' Runs the strategies in list order on build-up and in reverse order on tear-down. One builder
    ''' (Default) serves every work item of the process.
    ''' </summary>
    Public Class Builder

        Private Shared ReadOnly s_Default As New Builder()
        Private ReadOnly m_Strategies As New List(Of IBuilderStrategy)

        Public Sub New()
            m_Strategies.Add(New CreationStrategy())
            m_Strategies.Add(New WorkItemStrategy())
            m_Strategies.Add(New PropertyInjectionStrategy())
            m_Strategies.Add(New EventBrokerStrategy())
            m_Strategies.Add(New CommandStrategy())
        End Sub

        Public Shared ReadOnly Property [Default]() As Builder
            Get
                Return s_Default
            End Get
        End Property

        ''' <summary>The strategies in the order they run; add to the end to run after injection.</summary>
        Public ReadOnly Property Strategies() As List(Of IBuilderStrategy)
            Get
                Return m_Strategies
            End Get
        End Property

        ''' <summary>Creates an object of typeToBuild (when existing is Nothing) or takes existing, and
        ''' runs every strategy on it in the context of workItem.</summary>
        Public Function BuildUp(ByVal workItem As WorkItem, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            Dim context As New BuilderContext(Me, workItem)
            Dim result As Object = existing
            For Each strategy As IBuilderStrategy In m_Strategies.ToArray()
                result = strategy.BuildUp(context, typeToBuild, result, idToBuild)
            Next
            Return result
        End Function

        ''' <summary>Undoes the wiring of BuildUp (subscriptions, command handlers).</summary>
        Public Sub TearDown(ByVal workItem As WorkItem, ByVal item As Object)
            Dim context As New BuilderContext(Me, workItem)
            Dim list As IBuilderStrategy() = m_Strategies.ToArray()
            For i As Integer = list.Length - 1 To 0 Step -1
                list(i).TearDown(context, item)
            Next
        End Sub
    End Class

    ''' <summary>Creates the object through its public parameterless constructor.</summary>
    Public Class CreationStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            If existing Is Nothing Then existing = Construction.CreateInstance(typeToBuild)
            Return existing
        End Function
    End Class

    ''' <summary>Creates objects so that a constructor's own exception reaches the caller as it is.</summary>
    Public NotInheritable Class Construction

        Private Sub New()
        End Sub

        Public Shared Function CreateInstance(ByVal typeToBuild As Type, ByVal ParamArray args As Object()) As Object
            Try
                Return Activator.CreateInstance(typeToBuild, args)
            Catch ex As TargetInvocationException
                System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
                Throw
            End Try
        End Function
    End Class

    ''' <summary>
    ''' A property marked CreateNew gets a new object of the property's type, built and added to the
    ''' work item's Items.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Parameter)> _
    Public Class CreateNewAttribute
        Inherits Attribute
    End Class

End Namespace
