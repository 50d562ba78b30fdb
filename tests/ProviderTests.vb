Imports System.Windows.Forms
Imports Xunit
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.WinForms
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports NetAdvantage.WorkItems
Imports NetAdvantage.SmartParts

''' <summary>
''' A data provider's list as the program opens it: the provider's work item, added to a root work
''' item whose shell holds the "main" workspace, shows its user control there, and the user
''' control's filter fields and tool bar commands fill its grid from the database (the states
''' provider vwStates, on states named uniquely by each test).
''' </summary>
<Collection("Data")> _
Public Class ProviderTests
    Implements IDisposable

    Private ReadOnly m_Shell As New Form()
    Private ReadOnly m_Root As New WorkItem()

    Public Sub New()
        Dim workspace As New TabWorkspace()
        workspace.Dock = DockStyle.Fill
        m_Shell.Controls.Add(workspace)
        m_Root.Workspaces.Add(workspace, "main")
        m_Root.Run()
        m_Shell.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Root.Terminate()
        m_Shell.Dispose()
    End Sub

    Private Shared Function NewStates(ByVal prefix As String, ByVal count As Integer) As String
        Dim states As New xStatesDataSet()
        For i As Integer = 1 To count
            Dim state As xStatesDataSet.xStatesRow = states.xStates.NewxStatesRow()
            state.StateName = prefix & i
            states.xStates.AddxStatesRow(state)
        Next
        Call New xStatesDataAdapter().Update(states)
        Return prefix
    End Function

    ''' <summary>Opens the list as MainController's vwStates command does.</summary>
    Private Function OpenStates() As vwStatesWorkWithWorkItem
        Dim workWithItem As vwStatesWorkWithWorkItem = m_Root.Items.AddNew(Of vwStatesWorkWithWorkItem)("ZenlaRix.vwStates")
        workWithItem.Show(workWithItem.Workspaces("main"))
        Application.DoEvents()
        Return workWithItem
    End Function

    Private Shared Function Part(Of T As Control)(ByVal item As vwStatesWorkWithWorkItem, ByVal name As String) As T
        Return DirectCast(item.SmartPart.Controls.Find(name, True)(0), T)
    End Function

    <Fact()> _
    Public Sub AFilterValueAndRefreshShowOnlyTheMatchingStates()
        Dim prefix As String = "State " & Guid.NewGuid().ToString("N").Substring(0, 12)
        NewStates(prefix & " North ", 2)
        NewStates(prefix & " South ", 1)
        Dim item As vwStatesWorkWithWorkItem = OpenStates()
        Dim list As vwStatesUserDataGrid = Part(Of vwStatesUserDataGrid)(item, "userControlDataGridvwStates")
        Assert.Null(list.DataView)

        Part(Of Control)(item, "textstrName").Text = prefix & " North"
        LocalCommands.Execute(item, "Refresh")

        Assert.Equal(2, list.DataGrid.Rows.Count)
        For Each row As DataRowView In list.DataView
            Assert.StartsWith(prefix & " North ", CStr(row("StateName")))
        Next
        Assert.Same(list.DataView.Table.DataSet, item.DataSet)
    End Sub

    <Fact()> _
    Public Sub TheListLoadsAPageAtATimeUpToTheRecordCountAndFillAllLoadsEveryRow()
        Dim prefix As String = NewStates("State " & Guid.NewGuid().ToString("N").Substring(0, 12) & " ", 5)
        Dim item As vwStatesWorkWithWorkItem = OpenStates()
        Dim list As vwStatesUserDataGrid = Part(Of vwStatesUserDataGrid)(item, "userControlDataGridvwStates")
        list.PageSize = 2
        Part(Of Control)(item, "textstrName").Text = prefix
        LocalCommands.Execute(item, "Refresh")
        Assert.Equal(2, list.DataView.Count)

        ' Reaching the last loaded row loads the next page, until the record count is loaded.
        list.DataGrid.Rows(1).Activate()
        Assert.Equal(4, list.DataView.Count)
        list.DataGrid.Rows(3).Activate()
        Assert.Equal(5, list.DataView.Count)
        list.DataGrid.Rows(4).Activate()
        Assert.Equal(5, list.DataView.Count)

        LocalCommands.Execute(item, "FillAll")
        Assert.Equal(5, list.DataView.Count)
        Assert.True(list.FillByPage)
    End Sub

End Class
