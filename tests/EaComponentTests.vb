Imports System.Windows.Forms
Imports Xunit
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.WinForms
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports NetAdvantage.SmartParts
Imports NetAdvantage.WorkItems

''' <summary>
''' The ea components as the program joins them: a root work item whose "main" workspace, in a
''' shown window, hosts the lists; forms and controllers on the database.
''' </summary>
<Collection("Data")> _
Public Class EaComponentTests
    Implements IDisposable

    ''' <summary>
    ''' Root work item of each test; the constructor runs it, Dispose terminates it, and every test
    ''' adds its list and form work items under it, so those work items see the "main" workspace.
    ''' </summary>
    Private ReadOnly m_Root As New WorkItem()
    ''' <summary>
    ''' Shell window holding the tab workspace; it is shown so that the controls placed in it are
    ''' created and can take focus.
    ''' </summary>
    Private ReadOnly m_Window As New Form()

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own root work item and
    ''' window. The workspace is put in the window and registered as "main" before Run, and the
    ''' window is shown last.
    ''' </summary>
    Public Sub New()
        Dim workspace As New TabWorkspace() With {.Dock = DockStyle.Fill}
        m_Window.Controls.Add(workspace)
        m_Root.Workspaces.Add(workspace, "main")
        m_Root.Run()
        m_Window.Show()
    End Sub

    ''' <summary>
    ''' The root is terminated while its window still exists; disposing the window also disposes the
    ''' workspace inside it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_Root.Terminate()
        m_Window.Dispose()
    End Sub

    ''' <summary>
    ''' Writes a new active site straight to the database through its adapter and returns the row;
    ''' the tests use its SiteID as the stored key and as the parent of their lists and forms.
    ''' </summary>
    Private Shared Function NewSite() As eaSiteDataSet.eaSiteRow
        Dim sites As New eaSiteDataSet()
        Dim site As eaSiteDataSet.eaSiteRow = sites.eaSite.NeweaSiteRow()
        ' The "N" format gives 32 hex digits with no hyphens; the first 12 make the name differ
        ' between runs on the same database.
        site.SiteName = "Site " & Guid.NewGuid().ToString("N").Substring(0, 12)
        site.SiteDescription = "Site of the ea tests"
        site.SiteNotes = ""
        site.SiteIsActive = True
        sites.eaSite.AddeaSiteRow(site)
        Call New eaSiteDataAdapter().Update(sites)
        Return site
    End Function

    ''' <summary>The field of a form bound to column (its Tag).</summary>
    Private Shared Function Field(ByVal parent As Control, ByVal column As String) As Control
        ' Depth first: each child's own Tag is checked before its children are searched, so the
        ' first match in control order wins; Nothing when no control carries the tag.
        For Each child As Control In parent.Controls
            ' String.Equals(Object) is False for a Nothing or non-string Tag, so untagged controls
            ' need no separate check.
            If column.Equals(child.Tag) Then Return child
            Dim found As Control = Field(child, column)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Enters value in the field of column, as the user does.</summary>
    Private Shared Sub Type(ByVal form As Control, ByVal column As String, ByVal value As Object)
        ' column must name a tagged field; otherwise Field returns Nothing and Focus throws.
        Dim editor As Control = Field(form, column)
        editor.Focus()
        ' Check editors take a Boolean, so 1 becomes True. Date editors take the value as given.
        ' Any other field gets its text, so 1000 becomes "1000" and a Long key becomes its digits.
        If TypeOf editor Is Infragistics.Win.UltraWinEditors.UltraCheckEditor Then
            CType(editor, Infragistics.Win.UltraWinEditors.UltraCheckEditor).Checked = CBool(value)
        ElseIf TypeOf editor Is Infragistics.Win.UltraWinEditors.UltraDateTimeEditor Then
            CType(editor, Infragistics.Win.UltraWinEditors.UltraDateTimeEditor).Value = value
        Else
            editor.Text = CStr(value)
        End If
    End Sub

    <Fact()> _
    Public Sub ALocationSavedThroughItsFormShowsInItsSitesList()
        Dim site As eaSiteDataSet.eaSiteRow = NewSite()
        ' The list is shown filtered by "FillBySiteID" on a site made just now, so it starts with
        ' no rows.
        Dim locations As eaLocationWorkWithWorkItem = m_Root.Items.AddNew(Of eaLocationWorkWithWorkItem)()
        locations.Show(m_Root.Workspaces("main"), "FillBySiteID", site)
        ' Lets pending window messages run before the list's data set is read.
        Application.DoEvents()
        Assert.Equal(0, locations.DataSet.Tables("eaLocation").Rows.Count)

        ' As the list's Insert command opens the form: a new record with the site's keys, in a window.
        Dim formWorkItem As eaLocationWorkItem = locations.Items.AddNew(Of eaLocationWorkItem)()
        ' The form's work item exposes its user control through RootForm; the tests drive that
        ' control directly.
        Dim form As eaLocationFormUserControl = CType(formWorkItem.RootForm.UserControl, eaLocationFormUserControl)
        ' Insert mode with the site as parent row, so the new location takes the site's keys.
        form.Initialize(DeklaritMode.Insert, site, False)
        ' The form is removed from the dialog before the dialog is disposed. Disposing a form
        ' disposes its child controls, and form.Mode is still read after the Using block.
        Using dialog As New Form()
            dialog.Controls.Add(form)
            dialog.Show()
            ' The site's key comes from the parent row, so its field is not shown.
            Assert.False(Field(form, "SiteID").Visible)
            Type(form, "LocationName", "Store Room")
            Type(form, "LocationDescription", "Ground floor")
            Type(form, "LocationNotes", "")
            Type(form, "LocationIsActive", True)
            formWorkItem.Activate()
            LocalCommands.Execute(formWorkItem, "Save")
            dialog.Controls.Remove(form)
        End Using

        ' A saved insert leaves the form in Update mode; a refused one would keep it in Insert.
        Assert.Equal(DeklaritMode.Update, form.Mode)
        ' Select() with no filter returns every row, so this counts what the site's list now holds
        ' after the save.
        Dim shown As DataRow() = locations.DataSet.Tables("eaLocation").Select()
        Assert.Equal(1, shown.Length)
        Assert.Equal("Store Room", shown(0)("LocationName"))
        Assert.Equal(site.SiteID, shown(0)("SiteID"))
    End Sub

    ''' <summary>A record of table with only its column name set, saved straight into the database; its key.</summary>
    Private Shared Function NewRecord(ByVal table As String, ByVal name As String) As Long
        ' Inserts a row that sets only the named column, then returns its key from SQLite's
        ' last_insert_rowid(). ExecuteScalar reads the first result set, which here is that
        ' SELECT. The tests use these keys as foreign keys on the forms.
        Using connection As IDbConnection = Deklarit.Data.DataStore.OpenConnection(Configuration.ConnectionString)
            Using command As IDbCommand = connection.CreateCommand()
                ' The table and column names are joined into the SQL inside brackets; only the
                ' stored value goes through a parameter.
                command.CommandText = "INSERT INTO [" & table & "] ([" & name & "]) VALUES (@name); SELECT last_insert_rowid()"
                Dim parameter As IDbDataParameter = command.CreateParameter()
                parameter.ParameterName = "@name"
                parameter.Value = table & " of the ea tests"
                command.Parameters.Add(parameter)
                Return CLng(command.ExecuteScalar())
            End Using
        End Using
    End Function

    <Fact()> _
    Public Sub AnAssetSavedThroughItsFormWithNoPictureShowsInItsLocationsList()
        Dim locations As New eaLocationDataSet()
        ' Location saved with an empty description and notes, active, under a new site;
        ' locations.eaLocation(0) is that row.
        locations.eaLocation.AddeaLocationRow("Store Room", "", "", True, NewSite().SiteID)
        Call New eaLocationDataAdapter().Update(locations)
        Dim location As eaLocationDataSet.eaLocationRow = locations.eaLocation(0)
        Dim assets As eaAssetWorkWithWorkItem = m_Root.Items.AddNew(Of eaAssetWorkWithWorkItem)()
        assets.Show(m_Root.Workspaces("main"), "FillByLocationID", location)
        Application.DoEvents()

        ' As the list's Insert command opens the form; every field typed, no picture.
        Dim formWorkItem As eaAssetWorkItem = assets.Items.AddNew(Of eaAssetWorkItem)()
        Dim form As eaAssetFormUserControl = CType(formWorkItem.RootForm.UserControl, eaAssetFormUserControl)
        form.Initialize(DeklaritMode.Insert, location, False)
        Using dialog As New Form()
            dialog.Controls.Add(form)
            dialog.Show()
            ' Text fields get their own name and " 1", so AssetNo becomes "AssetNo 1".
            For Each column As String In New String() {"AssetNo", "AssetSerialNo", "AssetAdditionalInfo", "AssetUserDefined1", "AssetUserDefined2", "AssetUserDefined3", "AssetUserDefined4", "AssetUserDefined5", "AssetUserDefined6"}
                Type(form, column, column & " 1")
            Next
            ' Each of these gets 1: a check editor reads it as True, and any other editor gets the
            ' text "1".
            For Each column As String In New String() {"AssetUserDefined7", "AssetUserDefined8", "AssetUserDefined9", "AssetUserDefined10", "AssetIsDisposed", "AssetIsMaintained", "AssetIsCheckedOut"}
                Type(form, column, 1)
            Next
            ' Each foreign key is a fresh row with only its name column set.
            Type(form, "DepartmentID", NewRecord("xDepartment", "DepartmentName"))
            Type(form, "ConditionID", NewRecord("eaCondition", "ConditionDescription"))
            Type(form, "AssetTypeID", NewRecord("eaAssetType", "AssetTypeName"))
            formWorkItem.Activate()
            ' A WinForms timer ticks on the UI thread, including inside a modal loop opened by
            ' Save. After 2 seconds it closes the last open form. The Using block disposes the
            ' timer, which stops it once Execute returns.
            Using refused As New Timer() With {.Interval = 2000, .Enabled = True}
                ' A refused save answers in a message box, closed so that the test goes on and fails.
                AddHandler refused.Tick, Sub() Application.OpenForms(Application.OpenForms.Count - 1).Close()
                LocalCommands.Execute(formWorkItem, "Save")
            End Using
            dialog.Controls.Remove(form)
        End Using

        ' Mode Update shows the save was accepted rather than answered with a closed message box.
        Assert.Equal(DeklaritMode.Update, form.Mode)
        Dim shown As DataRow() = assets.DataSet.Tables("eaAsset").Select()
        Assert.Equal(1, shown.Length)
        Assert.Equal("AssetNo 1", shown(0)("AssetNo"))
        ' With no picture given, the saved row holds DBNull in AssetPicture.
        Assert.True(shown(0).IsNull("AssetPicture"))
    End Sub

    <Fact()> _
    Public Sub ADepreciationSavedThroughItsFormWithNoPeriodShowsInItsClassList()
        Dim classes As New eaDepreciationClassDataSet()
        ' The class's method key comes from a raw row made by NewRecord; the class is saved before
        ' the list filters on it.
        classes.eaDepreciationClass.AddeaDepreciationClassRow("Straight line", 10, 5, 0, NewRecord("eaDepreciationClassMethod", "DepreciationClassMethodDescription"))
        Call New eaDepreciationClassDataAdapter().Update(classes)
        Dim depreciations As eaDepreciationWorkWithWorkItem = m_Root.Items.AddNew(Of eaDepreciationWorkWithWorkItem)()
        ' The list is filtered on the class just saved, and that class row is also the form's
        ' parent.
        depreciations.Show(m_Root.Workspaces("main"), "FillByDepreciationClassID", classes.eaDepreciationClass(0))
        Application.DoEvents()

        ' As the class's related list opens the form: no field for the period or current value.
        Dim formWorkItem As eaDepreciationWorkItem = depreciations.Items.AddNew(Of eaDepreciationWorkItem)()
        Dim form As eaDepreciationFormUserControl = CType(formWorkItem.RootForm.UserControl, eaDepreciationFormUserControl)
        form.Initialize(DeklaritMode.Insert, classes.eaDepreciationClass(0), False)
        Using dialog As New Form()
            dialog.Controls.Add(form)
            dialog.Show()
            Type(form, "DepreciationPurchaseOrder", "PO-1")
            ' Goes to the date editor's Value unchanged, as a Date.
            Type(form, "DepreciationPurchaseDate", New Date(2026, 1, 5))
            Type(form, "DepreciationPurchaseCost", 1000)
            Type(form, "DepreciationSalvageValue", 100)
            ' The asset key comes from a raw eaAsset row with only AssetNo set.
            Type(form, "AssetID", NewRecord("eaAsset", "AssetNo"))
            formWorkItem.Activate()
            Using refused As New Timer() With {.Interval = 2000, .Enabled = True}
                AddHandler refused.Tick, Sub() Application.OpenForms(Application.OpenForms.Count - 1).Close()
                LocalCommands.Execute(formWorkItem, "Save")
            End Using
            dialog.Controls.Remove(form)
        End Using

        Assert.Equal(DeklaritMode.Update, form.Mode)
        Dim shown As DataRow() = depreciations.DataSet.Tables("eaDepreciation").Select()
        Assert.Equal(1, shown.Length)
        Assert.Equal("PO-1", shown(0)("DepreciationPurchaseOrder"))
    End Sub

    ''' <summary>
    ''' Uses no work item: a GenericFormClass is built over the form's controls for each mode, and
    ''' FormLoadStyle applies that mode's styling. Select matches none of IsInsert, IsUpdate or
    ''' IsDelete. Select and Delete make the name editor read-only and disable the check editor.
    ''' </summary>
    <Fact()> _
    Public Sub FieldsAreReadOnlyInViewAndDeleteOnly()
        Dim form As New eaSiteFormUserControl()
        Dim sites As New eaSiteDataSet()
        For Each mode As DeklaritMode In New DeklaritMode() {DeklaritMode.Insert, DeklaritMode.Update, DeklaritMode.Select, DeklaritMode.Delete}
            Dim baseMethods As New GenericFormClass("Site", "eaSite", "eaSite", mode, sites, sites.eaSite.Columns, form.Controls, New ArrayList, True)
            baseMethods.FormLoadStyle()
            Assert.Equal(mode = DeklaritMode.Insert, baseMethods.IsInsert())
            Assert.Equal(mode = DeklaritMode.Update, baseMethods.IsUpdate())
            Assert.Equal(mode = DeklaritMode.Delete, baseMethods.IsDelete())
            Dim shownOnly As Boolean = mode = DeklaritMode.Select OrElse mode = DeklaritMode.Delete
            Assert.Equal(shownOnly, CType(baseMethods.GetControl("SiteName"), Infragistics.Win.UltraWinEditors.UltraTextEditor).ReadOnly)
            Assert.Equal(Not shownOnly, baseMethods.GetControl("SiteIsActive").Enabled)
        Next
        ' The form was never put in a window, so it is disposed here.
        form.Dispose()
    End Sub

    <Fact()> _
    Public Sub SaveAndNewSavesTheSiteAndLeavesAnEmptyNextRecordThatSavesASecondSite()
        Dim formWorkItem As eaSiteWorkItem = m_Root.Items.AddNew(Of eaSiteWorkItem)()
        Dim form As eaSiteFormUserControl = CType(formWorkItem.RootForm.UserControl, eaSiteFormUserControl)
        ' Insert with no parent row: a site has no owner.
        form.Initialize(DeklaritMode.Insert, Nothing, False)
        Dim saved As New List(Of eaSiteDataSet.eaSiteRow)
        Using dialog As New Form()
            dialog.Controls.Add(form)
            dialog.Show()
            ' The first pass uses SaveAndNew and the second Save, so the second site is typed into
            ' the record SaveAndNew left.
            For Each command As String In New String() {"SaveAndNew", "Save"}
                ' Save and new leaves the next record empty, in a new data set.
                Dim sites As eaSiteDataSet = CType(formWorkItem.DataSet, eaSiteDataSet)
                ' The first pass starts on a fresh form; the second checks that SaveAndNew cleared
                ' the name.
                Assert.Equal("", Field(form, "SiteName").Text)
                Type(form, "SiteName", "Depot " & Guid.NewGuid().ToString("N").Substring(0, 12))
                Type(form, "SiteDescription", "Depot of the ea tests")
                Type(form, "SiteNotes", "")
                Type(form, "SiteIsActive", True)
                formWorkItem.Activate()
                LocalCommands.Execute(formWorkItem, command)
                ' sites was read before the command, so after SaveAndNew moves the work item to a
                ' new data set, eaSite(0) is still the row just saved.
                saved.Add(sites.eaSite(0))
            Next
            dialog.Controls.Remove(form)
        End Using

        ' Each site is read back from the database by its key; FillBySiteID is expected to return
        ' True when it finds the row.
        For Each site As eaSiteDataSet.eaSiteRow In saved
            Dim stored As New eaSiteDataSet()
            Assert.True(New eaSiteDataAdapter().FillBySiteID(stored, site.SiteID))
            Assert.Equal(site.SiteName, stored.eaSite(0).SiteName)
        Next
    End Sub

    <Fact()> _
    Public Sub TheLocationsRelationshipOfASiteListsThatSitesLocationsOnly()
        Dim site As eaSiteDataSet.eaSiteRow = NewSite()
        Dim other As eaSiteDataSet.eaSiteRow = NewSite()
        ' Each site gets one location named after it, so a list holding the other site's room
        ' would fail the name check.
        For Each owner As eaSiteDataSet.eaSiteRow In New eaSiteDataSet.eaSiteRow() {site, other}
            Dim rows As New eaLocationDataSet()
            rows.eaLocation.AddeaLocationRow("Room of " & owner.SiteName, "", "", True, owner.SiteID)
            Call New eaLocationDataAdapter().Update(rows)
        Next
        Dim sites As eaSiteWorkWithWorkItem = m_Root.Items.AddNew(Of eaSiteWorkWithWorkItem)()
        ' Shown with no filter, as the main list.
        sites.Show(m_Root.Workspaces("main"))
        Application.DoEvents()

        ' The list's current row, then Relationships > eaLocation.
        sites.SmartPart.Controller.CurrentRow = site
        ' The list work item is activated before its command runs, as each test here does before a
        ' local command.
        sites.Activate()
        LocalCommands.Execute(sites, "eaLocation")
        Application.DoEvents()

        ' The relationship command adds the filtered location list to the root work item under
        ' this ID, not under the sites list.
        Dim related As eaLocationWorkWithWorkItem = m_Root.Items.Get(Of eaLocationWorkWithWorkItem)("ZenlaRix.eaLocationFillBySiteID")
        Dim shown As DataRow() = related.DataSet.Tables("eaLocation").Select()
        Assert.Equal(1, shown.Length)
        Assert.Equal("Room of " & site.SiteName, shown(0)("LocationName"))
        ' The related list must also be the active smart part of "main".
        Assert.Same(related.SmartPart, m_Root.Workspaces("main").ActiveSmartPart)
    End Sub

    <Fact()> _
    Public Sub AFormsViewEntryShowsTheCurrentSitesLocationsInADialog()
        Dim site As eaSiteDataSet.eaSiteRow = NewSite()
        Dim rows As New eaLocationDataSet()
        rows.eaLocation.AddeaLocationRow("Room of " & site.SiteName, "", "", True, site.SiteID)
        Call New eaLocationDataAdapter().Update(rows)

        ' The site's form as the list's Edit opens it, then its tool bar's View > eaLocation; the
        ' dialog is read and closed once shown.
        Dim formWorkItem As eaSiteWorkItem = m_Root.Items.AddNew(Of eaSiteWorkItem)()
        ' The form's data set is filled with the site's row before Initialize in Update mode, as
        ' opening an existing record needs.
        Call New eaSiteDataAdapter().Fill(CType(formWorkItem.DataSet, eaSiteDataSet), site.SiteID)
        Dim form As eaSiteFormUserControl = CType(formWorkItem.RootForm.UserControl, eaSiteFormUserControl)
        form.Initialize(DeklaritMode.Update, site, False)
        ' Stays Nothing if the idle handler never finds a loaded list; the Length check then
        ' throws.
        Dim shown As DataRow() = Nothing
        ' The command opens a modal dialog, and the idle handler runs while it waits. It skips
        ' selection lists with no data yet, records the rows of any that have data, and closes
        ' each view's form so that the command returns.
        Dim onIdle As EventHandler = Sub(sender As Object, e As EventArgs)
                                         For Each list As eaLocationSelectionListWorkItem In formWorkItem.Items.FindByType(Of eaLocationSelectionListWorkItem)()
                                             If list.DataSet Is Nothing Then Continue For
                                             shown = list.DataSet.Tables("eaLocation").Select()
                                             For Each view As eaLocationWorkWith In list.Items.FindByType(Of eaLocationWorkWith)()
                                                 view.FindForm().Close()
                                             Next
                                         Next
                                     End Sub
        Using window As New Form()
            window.Controls.Add(form)
            window.Show()
            formWorkItem.Activate()
            ' The handler is added just before the command and removed in Finally, so it cannot
            ' fire in a later test even when Execute throws.
            AddHandler Application.Idle, onIdle
            Try
                LocalCommands.Execute(formWorkItem, "VieweaLocation")
            Finally
                RemoveHandler Application.Idle, onIdle
                window.Controls.Remove(form)
            End Try
        End Using

        Assert.Equal(1, shown.Length)
        Assert.Equal("Room of " & site.SiteName, shown(0)("LocationName"))
    End Sub

End Class
