Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI.Commands
Imports Xunit
Imports NetAdvantage

''' <summary>
''' The program's start as Sub Main runs it (ShellApplication): the shell with the root work item,
''' inspected once the message loop is idle, then closed; on the data tests' database.
''' </summary>
<Collection("Data")> _
Public Class StartTests

    ''' <summary>
    ''' The checks can only run after start.Run returns, so the idle handler gathers everything into
    ''' these locals and the asserts read them afterwards.
    ''' </summary>
    <Fact()> _
    Public Sub StartOffersBothFoldersAndAnEntryOpensItsListInTheMainWorkspace()
        Dim start As New ShellApplication()
        Dim entries As New List(Of Integer)
        Dim menuEntries As New List(Of Integer)
        Dim commands As New Dictionary(Of String, Command)
        Dim shown As New List(Of Object)
        ' onIdle is declared before it is assigned so that the lambda can name itself. It removes
        ' itself first, so the inspection runs once even though Application.Idle is raised each
        ' time the message loop empties.
        Dim onIdle As EventHandler = Nothing
        onIdle = Sub(sender As Object, e As EventArgs)
                     RemoveHandler Application.Idle, onIdle
                     Try
                         ' Each top node of the navigation tree is a folder, and each child node
                         ' is an entry whose Tag holds the Command that a click on it runs.
                         Dim tree As TreeView = DirectCast(start.Shell.NavigationPanel.Controls(0), TreeView)
                         For Each folder As TreeNode In tree.Nodes
                             entries.Add(folder.Nodes.Count)
                             For Each entry As TreeNode In folder.Nodes
                                 Dim command As Command = DirectCast(entry.Tag, Command)
                                 ' Assigning through the indexer overwrites a repeated name
                                 ' instead of throwing, so commands.Count counts distinct command
                                 ' names.
                                 commands(command.Name) = command
                             Next
                         Next
                         For Each folder As ToolStripItem In start.Shell.MainMenu.Items
                             ' Only menu items with drop-downs are counted, so separators and
                             ' other strip items do not add a folder.
                             If TypeOf folder Is ToolStripMenuItem Then menuEntries.Add(DirectCast(folder, ToolStripMenuItem).DropDownItems.Count)
                         Next
                         ' The navigation entry's command, as a click runs it.
                         commands("ZenlaRix.eaSiteCommand").Execute()
                         commands("ZenlaRix.vwUsersCommand").Execute()
                         shown.AddRange(start.RootWorkItem.Workspaces("main").SmartParts)
                     Finally
                         ' Closing the shell in Finally lets start.Run return, so the test does
                         ' not wait on an open window when the inspection fails.
                         start.Shell.Close()
                     End Try
                 End Sub
        AddHandler Application.Idle, onIdle
        start.Run()

        ' There are two folders, with 49 and 73 entries. Their sum of 122 matches the command
        ' count below when every entry has its own name.
        Assert.Equal(New Integer() {49, 73}, entries.ToArray())
        Assert.Equal(entries, menuEntries)
        Assert.Equal(122, commands.Count)
        Assert.Equal(2, shown.Count)
        ' The smart parts are listed in the order the commands ran: eaSite first, then vwUsers.
        Assert.IsType(Of SmartParts.eaSiteWorkWith)(shown(0))
        Assert.IsType(Of SmartParts.vwUsersUserControl)(shown(1))
    End Sub

End Class
