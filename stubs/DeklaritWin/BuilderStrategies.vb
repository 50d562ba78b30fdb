' Stand-in for the generator vendor's build-up strategies (Deklarit.Practices.CompositeUI.
' BuilderStrategies), added to the end of the composite UI block's builder: methods marked
' [LocalCommandHandler] answer the command of that name of the work item they are built into (and
' of no parent or child work item: every list and form has its own Insert, Save, ...), methods
' marked [OnBuiltUp] run once the object is built and injected, and a form work item initializes
' (OnInitialized) once it is built.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.ObjectBuilder

Namespace Deklarit.Practices.CompositeUI.BuilderStrategies

    ''' <summary>The local commands of each work item, by name.</summary>
    Public NotInheritable Class LocalCommands

        Private Shared ReadOnly s_Commands As New ConditionalWeakTable(Of WorkItem, Dictionary(Of String, Command))

        Private Sub New()
        End Sub

        Private Shared Function CommandsOf(ByVal workItem As WorkItem) As Dictionary(Of String, Command)
            Return s_Commands.GetValue(workItem, Function(w As WorkItem) New Dictionary(Of String, Command)(StringComparer.OrdinalIgnoreCase))
        End Function

        ''' <summary>The local command name of workItem (made on first use).</summary>
        Public Shared Function [Get](ByVal workItem As WorkItem, ByVal name As String) As Command
            Dim commands As Dictionary(Of String, Command) = CommandsOf(workItem)
            Dim cmd As Command = Nothing
            If Not commands.TryGetValue(name, cmd) Then
                cmd = New Command(name)
                commands.Add(name, cmd)
            End If
            Return cmd
        End Function

        ''' <summary>Runs the local command name of workItem (its handlers, when it is enabled).</summary>
        Public Shared Sub Execute(ByVal workItem As WorkItem, ByVal name As String)
            [Get](workItem, name).Execute()
        End Sub

    End Class

    ''' <summary>Hooks [LocalCommandHandler] methods to their work item's local commands.</summary>
    Public Class LocalCommandHandlerStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            If existing Is Nothing OrElse context.WorkItem Is Nothing Then Return existing
            For Each method As MethodInfo In existing.GetType().GetMethods(Flags)
                For Each handler As LocalCommandHandlerAttribute In method.GetCustomAttributes(GetType(LocalCommandHandlerAttribute), True)
                    AddHandler LocalCommands.Get(context.WorkItem, handler.CommandName).ExecuteAction, CreateHandler(existing, method)
                Next
            Next
            Return existing
        End Function

        Public Overrides Sub TearDown(ByVal context As IBuilderContext, ByVal item As Object)
            If context.WorkItem Is Nothing Then Return
            For Each method As MethodInfo In item.GetType().GetMethods(Flags)
                For Each handler As LocalCommandHandlerAttribute In method.GetCustomAttributes(GetType(LocalCommandHandlerAttribute), True)
                    RemoveHandler LocalCommands.Get(context.WorkItem, handler.CommandName).ExecuteAction, CreateHandler(item, method)
                Next
            Next
        End Sub

        Private Shared Function CreateHandler(ByVal target As Object, ByVal method As MethodInfo) As EventHandler
            Return CType([Delegate].CreateDelegate(GetType(EventHandler), target, method), EventHandler)
        End Function
    End Class

    ''' <summary>Runs the [OnBuiltUp] methods of the built object, and initializes a form work item.</summary>
    Public Class OnBuiltUpStrategy
        Inherits BuilderStrategy

        Public Overrides Function BuildUp(ByVal context As IBuilderContext, ByVal typeToBuild As Type, ByVal existing As Object, ByVal idToBuild As String) As Object
            If existing Is Nothing Then Return existing
            For Each method As MethodInfo In existing.GetType().GetMethods(Flags)
                If method.IsDefined(GetType(OnBuiltUpAttribute), True) AndAlso method.GetParameters().Length = 0 Then
                    Try
                        method.Invoke(existing, Nothing)
                    Catch ex As TargetInvocationException When ex.InnerException IsNot Nothing
                        System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
                    End Try
                End If
            Next
            Dim formWorkItem As WorkItems.FormWorkItemBase = TryCast(existing, WorkItems.FormWorkItemBase)
            If formWorkItem IsNot Nothing Then formWorkItem.InitializeOnce()
            Return existing
        End Function
    End Class

    ''' <summary>Adds the strategies above to the end of the builder's list, once.</summary>
    Public NotInheritable Class DeklaritStrategies

        Private Shared ReadOnly s_Lock As New Object()
        Private Shared s_Registered As Boolean

        Private Sub New()
        End Sub

        Public Shared Sub EnsureRegistered()
            SyncLock s_Lock
                If s_Registered Then Return
                Builder.Default.Strategies.Add(New LocalCommandHandlerStrategy())
                Builder.Default.Strategies.Add(New OnBuiltUpStrategy())
                s_Registered = True
            End SyncLock
        End Sub

    End Class

End Namespace
