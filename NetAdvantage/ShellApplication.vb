Imports System.Data.Common
Imports System.IO
Imports Microsoft.Practices.CompositeUI.WinForms
Imports Deklarit.Practices.CompositeUI.Services

''' <summary>
''' The program's start: the root work item MainWorkItem (navigation panel, main menu and
''' MainController) in the shell form, with the "main" workspace and the menu builders that
''' MainWorkItem asks for; the database is made first where it doesn't exist yet.
''' </summary>
Public Class ShellApplication
    Inherits FormShellApplication(Of MainWorkItem, ShellForm)

    ''' <summary>
    ''' An exception that reaches the message loop (an event handler's, such as opening an
    ''' exported file where no program opens it) is shown with its message and the program goes on.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.ThreadException, AddressOf OnThreadException
        Call New ShellApplication().Run()
    End Sub

    Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        MessageBox.Show(e.Exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Makes the database file of the connection string "ZenlaRix" (|DataDirectory|: beside the
    ''' program) from Schema.sql, copied beside the program, where the file doesn't exist.
    ''' </summary>
    Protected Overrides Sub AddServices()
        Dim settings As New DbConnectionStringBuilder() With {.ConnectionString = ZenlaRix.Configuration.ConnectionString}
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        If File.Exists(Path.Combine(folder, CStr(settings("Data Source")).Replace("|DataDirectory|", ""))) Then Return
        Using connection As IDbConnection = Deklarit.Data.DataStore.OpenConnection(settings.ConnectionString)
            Using command As IDbCommand = connection.CreateCommand()
                command.CommandText = File.ReadAllText(Path.Combine(folder, "Schema.sql"))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The shell's workspace as "main", where every controller shows its lists; the navigation
    ''' panel and the main menu as the builders of MainWorkItem's entries.
    ''' </summary>
    Protected Overrides Sub AfterShellCreated()
        RootWorkItem.Workspaces.Add(Shell.MainWorkspace, "main")
        RootWorkItem.Services.Add(Of IUICommandDefinitionVerticalToolPanelAdapterService)(New UICommandDefinitionVerticalToolPanelAdapterService(Shell.NavigationPanel))
        RootWorkItem.Services.Add(Of IUICommandDefinitionMenuAdapterService)(New UICommandDefinitionMenuAdapterService(Shell.MainMenu))
        AddHandler RootWorkItem.RunStarted, AddressOf OnRootRunStarted
    End Sub

    ''' <summary>The main menu offers the entries of the navigation panel.</summary>
    Private Sub OnRootRunStarted(ByVal sender As Object, ByVal e As EventArgs)
        RootWorkItem.MainMenuEntryAdapter.AddElements(RootWorkItem, RootWorkItem.UICommandDefinitionContainer, Nothing)
    End Sub

End Class
