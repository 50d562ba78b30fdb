Imports System.Windows.Forms
Imports Xunit
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.WinForms
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports NetAdvantage.WorkItems
Imports NetAdvantage.SmartParts

''' <summary>
''' The x business components as the program joins them: a list opened in the "main" workspace of a
''' root work item (as MainController's commands open it), its edit form opened for a new record as
''' the list's Insert opens it (without the dialog), and the list's Relationships entries.
''' </summary>
<Collection("Data")> _
Public Class XComponentTests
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

    Private Shared Function UniqueName(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    ''' <summary>The editor of a column on a form (its Tag is the column's name).</summary>
    Private Shared Function Field(ByVal parent As Control, ByVal column As String) As Control
        For Each child As Control In parent.Controls
            If TypeOf child.Tag Is String AndAlso CStr(child.Tag) = column Then Return child
            Dim found As Control = Field(child, column)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact()> _
    Public Sub TheFormSavesANewStatusThatItsListThenShows()
        Dim name As String = UniqueName("Status ")
        Dim list As xStatusWorkWithWorkItem = m_Root.Items.AddNew(Of xStatusWorkWithWorkItem)("ZenlaRix.xStatus")
        list.Show(list.Workspaces("main"))
        Application.DoEvents()

        ' The form work item and its form, initialized for a new record and shown as the list's
        ' Insert shows them (here in a window of its own, not a dialog); the user types and saves.
        Dim formItem As xStatusWorkItem = list.Items.AddNew(Of xStatusWorkItem)()
        Dim form As xStatusFormUserControl = DirectCast(formItem.RootForm.UserControl, xStatusFormUserControl)
        form.Initialize(DeklaritMode.Insert, Nothing, False)
        Using window As New Form()
            window.Controls.Add(form)
            window.Show()
            formItem.Activate()
            form.ActiveControl = Field(form, "StatusName")
            form.ActiveControl.Text = name
            LocalCommands.Execute(formItem, "Save")
        End Using

        Dim shown As DataRow() = DirectCast(list.DataSet, xStatusDataSet).xStatus.Select("StatusName = '" & name & "'")
        Dim saved As New xStatusDataSet()
        Call New xStatusDataAdapter().Fill(saved)
        For Each status As xStatusDataSet.xStatusRow In saved.xStatus.Select("StatusName = '" & name & "'")
            status.Delete()
        Next
        Call New xStatusDataAdapter().Update(saved)
        Assert.Single(shown)
    End Sub

    <Fact()> _
    Public Sub TheFormRefusesANewStatusSavedWithItsNameLeftEmpty()
        Dim before As New xStatusDataSet()
        Call New xStatusDataAdapter().Fill(before)
        Dim list As xStatusWorkWithWorkItem = m_Root.Items.AddNew(Of xStatusWorkWithWorkItem)("ZenlaRix.xStatus")
        list.Show(list.Workspaces("main"))
        Application.DoEvents()

        ' As the list's Insert opens the form; the name field has the focus and nothing is typed.
        Dim formItem As xStatusWorkItem = list.Items.AddNew(Of xStatusWorkItem)()
        Dim form As xStatusFormUserControl = DirectCast(formItem.RootForm.UserControl, xStatusFormUserControl)
        form.Initialize(DeklaritMode.Insert, Nothing, False)
        Dim refusals As Integer = 0
        Using window As New Form()
            window.Controls.Add(form)
            window.Show()
            formItem.Activate()
            form.ActiveControl = Field(form, "StatusName")
            Using refused As New Timer() With {.Interval = 500, .Enabled = True}
                ' The refusal answers in a message box, closed so that the test goes on.
                AddHandler refused.Tick, Sub()
                                             refusals += 1
                                             Application.OpenForms(Application.OpenForms.Count - 1).Close()
                                         End Sub
                LocalCommands.Execute(formItem, "Save")
            End Using
        End Using

        Dim after As New xStatusDataSet()
        Call New xStatusDataAdapter().Fill(after)
        Assert.Equal(1, refusals)
        Assert.Equal(before.xStatus.Count, after.xStatus.Count)
        Assert.Empty(DirectCast(list.DataSet, xStatusDataSet).xStatus.Select("StatusName = '' OR StatusName IS NULL"))
    End Sub

    ''' <summary>A new privilege with users named name 1 ... name count; returns its key.</summary>
    Private Shared Function NewPrivilege(ByVal name As String, ByVal users As Integer) As Long
        Dim privileges As New xPrivilegesDataSet()
        privileges.xPrivileges.AddxPrivilegesRow(name, 1)
        Call New xPrivilegesDataAdapter().Update(privileges)
        Dim privilegeID As Long = privileges.xPrivileges(0).PrivilegeID
        Dim userRows As New xUsersDataSet()
        For i As Integer = 1 To users
            Dim user As xUsersDataSet.xUsersRow = userRows.xUsers.NewxUsersRow()
            user.UserName = name & " " & i
            user.UserIsActive = True
            user.PrivilegeID = privilegeID
            userRows.xUsers.AddxUsersRow(user)
        Next
        Call New xUsersDataAdapter().Update(userRows)
        Return privilegeID
    End Function

    <Fact()> _
    Public Sub ThePrivilegesUsersEntryListsTheUsersOfTheCurrentPrivilegeOnly()
        Dim administrators As Long = NewPrivilege(UniqueName("Administrator "), 2)
        Dim guests As Long = NewPrivilege(UniqueName("Guest "), 1)
        Dim list As xPrivilegesWorkWithWorkItem = m_Root.Items.AddNew(Of xPrivilegesWorkWithWorkItem)("ZenlaRix.xPrivileges")
        list.Show(list.Workspaces("main"))
        Application.DoEvents()
        LocalCommands.Execute(list, "FillAll")
        Dim grid As xPrivilegesUserDataGrid = DirectCast(list.SmartPart.Controls.Find("userControlDataGridxPrivileges", True)(0), xPrivilegesUserDataGrid)

        For Each privilegeID As Long In New Long() {administrators, guests}
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In grid.DataGrid.Rows
                If CLng(DirectCast(row.ListObject, DataRowView)("PrivilegeID")) = privilegeID Then row.Activate()
            Next
            LocalCommands.Execute(list, "xUsers")

            ' One users list, named for its fill method, shows the users of the current row's
            ' privilege in the main workspace, filled again for each row.
            Dim users As xUsersWorkWithWorkItem = m_Root.Items.Get(Of xUsersWorkWithWorkItem)("ZenlaRix.xUsersFillByPrivilegeID")
            Dim shown As xUsersDataSet.xUsersDataTable = DirectCast(users.DataSet, xUsersDataSet).xUsers
            Assert.Equal(If(privilegeID = administrators, 2, 1), shown.Count)
            For Each user As xUsersDataSet.xUsersRow In shown
                Assert.Equal(privilegeID, user.PrivilegeID)
            Next
            Assert.Contains(users.SmartPart, m_Root.Workspaces("main").SmartParts)
        Next
    End Sub

End Class
