' Stand-in for the generator vendor's build-up attributes: [LocalCommandHandler] (a method that
' answers a command of the work item it is built into, and of no other) and [OnBuiltUp] (a method
' run once the object is built and its dependencies injected). BuilderStrategies.vb acts on them.
Namespace Deklarit.Practices.CompositeUI

    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)> _
    Public Class LocalCommandHandlerAttribute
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

End Namespace

Namespace Deklarit.Practices.CompositeUI.BuilderStrategies

    <AttributeUsage(AttributeTargets.Method)> _
    Public Class OnBuiltUpAttribute
        Inherits Attribute
    End Class

End Namespace
