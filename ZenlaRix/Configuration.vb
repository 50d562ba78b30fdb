Imports System.Configuration

''' <summary>
''' The data layer's settings, read from the program's .config file: the connection string named
''' "ZenlaRix" (connectionStrings) and the behavior of the readers opened outside a transaction
''' (appSettings "ReaderCommandBehavior", a CommandBehavior name; Default when not set).
''' </summary>
Public NotInheritable Class Configuration

    Public Const ConnectionStringName As String = "ZenlaRix"

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property ConnectionString() As String
        Get
            Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(ConnectionStringName)
            If setting Is Nothing Then Return Nothing
            Return setting.ConnectionString
        End Get
    End Property

    Public Shared ReadOnly Property ReaderCommandBehavior() As CommandBehavior
        Get
            Dim value As String = ConfigurationManager.AppSettings("ReaderCommandBehavior")
            If String.IsNullOrEmpty(value) Then Return CommandBehavior.Default
            Return CType([Enum].Parse(GetType(CommandBehavior), value, True), CommandBehavior)
        End Get
    End Property

End Class
