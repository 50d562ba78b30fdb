Imports System.IO
Imports Xunit
Imports ZenlaRix

''' <summary>
''' The database of the data tests: made from the data layer's schema (Schema.sql, copied beside
''' the tests) where none exists, at the connection string of App.config.
''' </summary>
Public Class DataDatabase

    ''' <summary>
    ''' xUnit builds this fixture once for the "Data" collection, before the first test of any class
    ''' in it. The schema runs only when no file named ZenlaRix.db is in the test output folder.
    ''' After the first run that file normally exists, so later runs reuse the rows that earlier
    ''' tests left behind.
    ''' </summary>
    Public Sub New()
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        If File.Exists(Path.Combine(folder, "ZenlaRix.db")) Then Return
        Using connection As IDbConnection = Deklarit.Data.DataStore.OpenConnection(Configuration.ConnectionString)
            Using command As IDbCommand = connection.CreateCommand()
                ' The whole of Schema.sql is sent as one command text. This relies on the provider
                ' running several statements in a single command.
                command.CommandText = File.ReadAllText(Path.Combine(folder, "Schema.sql"))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class

''' <summary>
''' Binding DataDatabase through ICollectionFixture makes xUnit share one instance with every class
''' marked Collection("Data"). It also keeps those classes from running in parallel with each other.
''' </summary>
<CollectionDefinition("Data")> _
Public Class DataCollection
    Implements ICollectionFixture(Of DataDatabase)
End Class

''' <summary>
''' The data layer's adapters on the database: a location (identity key) under a site (foreign
''' key), the site data provider, and the depreciations of one class, which keep that class from being deleted. Each test makes its own rows, named uniquely.
''' </summary>
<Collection("Data")> _
Public Class DataTests

    ''' <summary>
    ''' The GUID's "N" format is 32 hex digits with no hyphens, and the first 12 are kept. For
    ''' example, "Site " gives "Site 3f2a9c01b7de". Tests never remove their rows, so names must not
    ''' collide with rows from earlier runs.
    ''' </summary>
    Private Shared Function UniqueName(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    ''' <summary>
    ''' The SiteID returned is read from the row after Update. That only works because the adapter
    ''' writes the database's generated identity back into the row.
    ''' </summary>
    Private Shared Function NewSite(ByVal name As String, ByVal isActive As Boolean) As Long
        Dim sites As New eaSiteDataSet()
        Dim site As eaSiteDataSet.eaSiteRow = sites.eaSite.NeweaSiteRow()
        site.SiteName = name
        site.SiteDescription = "Site of the data tests"
        site.SiteNotes = ""
        site.SiteIsActive = isActive
        sites.eaSite.AddeaSiteRow(site)
        Call New eaSiteDataAdapter().Update(sites)
        Return site.SiteID
    End Function

    ''' <summary>
    ''' The whole dataset is returned, so callers read the new LocationID from eaLocation(0). The
    ''' notes "Ground floor" set here are what the lock test later expects to survive.
    ''' </summary>
    Private Shared Function NewLocation(ByVal siteID As Long, ByVal name As String) As eaLocationDataSet
        Dim locations As New eaLocationDataSet()
        Dim location As eaLocationDataSet.eaLocationRow = locations.eaLocation.NeweaLocationRow()
        location.LocationName = name
        location.LocationDescription = "Store room"
        location.LocationNotes = "Ground floor"
        location.LocationIsActive = True
        location.SiteID = siteID
        locations.eaLocation.AddeaLocationRow(location)
        Call New eaLocationDataAdapter().Update(locations)
        Return locations
    End Function

    ''' <summary>
    ''' Fill with a key that no row has throws eaLocationNotFoundException rather than leaving the
    ''' set empty; the not-found test below depends on this.
    ''' </summary>
    Private Shared Function LoadLocation(ByVal locationID As Long) As eaLocationDataSet
        Dim locations As New eaLocationDataSet()
        Call New eaLocationDataAdapter().Fill(locations, locationID)
        Return locations
    End Function

    <Fact()> _
    Public Sub LocationIsInsertedReadUpdatedAndDeleted()
        Dim siteID As Long = NewSite(UniqueName("Site "), True)
        Dim name As String = UniqueName("Location ")
        ' A positive ID shows the identity came back from the insert and is not the row's default.
        Dim locationID As Long = NewLocation(siteID, name).eaLocation(0).LocationID
        Assert.True(locationID > 0)

        Dim loaded As eaLocationDataSet = LoadLocation(locationID)
        Assert.Equal(1, loaded.eaLocation.Count)
        Assert.Equal(name, loaded.eaLocation(0).LocationName)
        Assert.Equal("Ground floor", loaded.eaLocation(0).LocationNotes)
        Assert.Equal(siteID, loaded.eaLocation(0).SiteID)

        loaded.eaLocation(0).LocationName = name & " renamed"
        loaded.eaLocation(0).LocationIsActive = False
        ' A fresh adapter is used for each call, so no state from the insert carries over into
        ' this update.
        Call New eaLocationDataAdapter().Update(loaded)
        Dim updated As eaLocationDataSet = LoadLocation(locationID)
        Assert.Equal(name & " renamed", updated.eaLocation(0).LocationName)
        Assert.False(updated.eaLocation(0).LocationIsActive)

        ' Delete only marks the row. The following Update sends the DELETE, and FillByLocationID
        ' then returns False because nothing was loaded. Fill, by contrast, would throw not-found.
        updated.eaLocation(0).Delete()
        Call New eaLocationDataAdapter().Update(updated)
        Assert.False(New eaLocationDataAdapter().FillByLocationID(New eaLocationDataSet(), locationID))
    End Sub

    <Fact()> _
    Public Sub FillOfAMissingLocationThrowsNotFound()
        ' Long.MaxValue serves as an ID that no inserted row reaches.
        Dim ex As Exception = Assert.Throws(Of eaLocationDataAdapter.eaLocationNotFoundException)( _
            Sub() LoadLocation(Long.MaxValue))
        Assert.Equal("Location does not exist.", ex.Message)
    End Sub

    <Fact()> _
    Public Sub SavingALocationChangedByAnotherUserThrowsAndKeepsTheirChange()
        Dim siteID As Long = NewSite(UniqueName("Site "), True)
        Dim locationID As Long = NewLocation(siteID, UniqueName("Location ")).eaLocation(0).LocationID
        ' Two independent copies of the same row are loaded. Saving "theirs" first changes the
        ' stored notes, so the original values that "mine" carries no longer match.
        Dim mine As eaLocationDataSet = LoadLocation(locationID)
        Dim theirs As eaLocationDataSet = LoadLocation(locationID)
        theirs.eaLocation(0).LocationNotes = "Moved upstairs"
        Call New eaLocationDataAdapter().Update(theirs)

        mine.eaLocation(0).LocationNotes = "Closed"
        ' The update is expected to be refused as a concurrency conflict, not applied over the
        ' other change, so the stored notes stay "Moved upstairs".
        Assert.Throws(Of eaLocationDataAdapter.eaLocationDataChangedException)(Sub() Call New eaLocationDataAdapter().Update(mine))
        Assert.Equal("Moved upstairs", LoadLocation(locationID).eaLocation(0).LocationNotes)
    End Sub

    <Fact()> _
    Public Sub SavingALocationWhileAnotherConnectionWritesThrowsLocked()
        Dim siteID As Long = NewSite(UniqueName("Site "), True)
        Dim locationID As Long = NewLocation(siteID, UniqueName("Location ")).eaLocation(0).LocationID
        Dim mine As eaLocationDataSet = LoadLocation(locationID)
        mine.eaLocation(0).LocationNotes = "Closed"
        ' The test expects that an open Serializable transaction on a second connection makes the
        ' adapter report eaLocationDataLockedException. Rolling back releases the second
        ' connection, and the notes set by NewLocation are then still unchanged.
        Using other As IDbConnection = Deklarit.Data.DataStore.OpenConnection(Configuration.ConnectionString)
            Using writing As IDbTransaction = other.BeginTransaction(IsolationLevel.Serializable)
                Assert.Throws(Of eaLocationDataAdapter.eaLocationDataLockedException)(Sub() Call New eaLocationDataAdapter().Update(mine))
                writing.Rollback()
            End Using
        End Using
        Assert.Equal("Ground floor", LoadLocation(locationID).eaLocation(0).LocationNotes)
    End Sub

    <Fact()> _
    Public Sub LocationOfAMissingSiteThrowsForeignKeyNotFound()
        Dim name As String = UniqueName("Location ")
        ' A site ID that no site has must make the insert fail with the site foreign-key exception
        ' and its message. The zero count then confirms that no location row was written.
        Dim ex As Exception = Assert.Throws(Of eaLocationDataAdapter.eaSiteForeignKeyNotFoundException)( _
            Sub() NewLocation(Long.MaxValue, name))
        Assert.Equal("Site does not exist.", ex.Message)
        Dim locations As New eaLocationDataAdapter()
        Assert.Equal(0, locations.GetRecordCountBySiteID(Long.MaxValue))
    End Sub

    <Fact()> _
    Public Sub DeletingASiteWithLocationsThrowsInvalidDeleteAndKeepsTheSite()
        Dim siteID As Long = NewSite(UniqueName("Site "), True)
        NewLocation(siteID, UniqueName("Location "))
        Dim sites As New eaSiteDataSet()
        Call New eaSiteDataAdapter().Fill(sites, siteID)
        ' Deleting a site that still has a location is refused with
        ' eaLocationInvalidDeleteException. Both the site and its one location must still be in
        ' the database afterwards.
        sites.eaSite(0).Delete()

        Assert.Throws(Of eaSiteDataAdapter.eaLocationInvalidDeleteException)(Sub() Call New eaSiteDataAdapter().Update(sites))
        Assert.True(New eaSiteDataAdapter().FillBySiteID(New eaSiteDataSet(), siteID))
        Assert.Equal(1, New eaLocationDataAdapter().GetRecordCountBySiteID(siteID))
    End Sub

    <Fact()> _
    Public Sub AdaptersJoinTheThreadsTransactionAndItsRollbackUndoesTheirWork()
        Dim siteID As Long = NewSite(UniqueName("Site "), True)
        ' Adapters created inside the using block are expected to take part in the
        ' DeklaritTransaction. The count sees the new location (1) inside the transaction, and
        ' after Rollback the same count is 0.
        Using transaction As New DeklaritTransaction()
            NewLocation(siteID, UniqueName("Location "))
            Assert.Equal(1, New eaLocationDataAdapter().GetRecordCountBySiteID(siteID))
            transaction.Rollback()
        End Using
        Assert.Equal(0, New eaLocationDataAdapter().GetRecordCountBySiteID(siteID))
    End Sub

    <Fact()> _
    Public Sub SiteProviderCountsAndPagesTheSitesItsFilterMatches()
        ' The unique prefix is the filter, so only this test's six sites can match it: five active
        ' sites and one inactive.
        Dim prefix As String = UniqueName("Paged ")
        Dim ids As New List(Of Long)
        For i As Integer = 1 To 5
            ids.Add(NewSite(prefix & " " & i.ToString(), True))
        Next
        NewSite(prefix & " inactive", False)

        Dim provider As New vwSiteDataAdapter()
        ' The second argument selects by active flag: True counts the five active sites and False
        ' counts the single inactive one.
        Assert.Equal(5, provider.GetRecordCount(prefix, True))
        Assert.Equal(1, New vwSiteDataAdapter().GetRecordCount(prefix, False))

        Dim page As New vwSiteDataSet()
        ' With the arguments 2 and 2, the expected page is ids(2) and ids(3), the third and fourth
        ' active sites. In other words, two rows after skipping two. That order matches both
        ' insertion order and the names "… 1" to "… 5".
        Call New vwSiteDataAdapter().FillPage(page, prefix, True, 2, 2)
        Dim paged As New List(Of Long)
        For Each row As vwSiteDataSet.eaSiteRow In page.eaSite
            paged.Add(row.SiteID)
        Next
        Assert.Equal(New Long() {ids(2), ids(3)}, paged)
    End Sub

    ''' <summary>
    ''' Inserts one row whose @Name the statement names, and returns its identity.
    ''' </summary>
    Private Shared Function InsertRow(ByVal insert As String, ByVal name As String) As Long
        Using connection As IDbConnection = Deklarit.Data.DataStore.OpenConnection(Configuration.ConnectionString)
            Using command As IDbCommand = connection.CreateCommand()
                ' last_insert_rowid() is SQLite's rowid of the last insert on this connection. The
                ' INSERT returns no rows, so ExecuteScalar yields the value of this second
                ' statement.
                command.CommandText = insert & "; SELECT last_insert_rowid()"
                Dim parameter As IDbDataParameter = command.CreateParameter()
                parameter.ParameterName = "@Name"
                parameter.Value = name
                command.Parameters.Add(parameter)
                Return CLng(command.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Every depreciation gets the same fixed purchase figures. Only the asset, the class and the
    ''' purchase order vary, and the purchase order is what the filter test checks.
    ''' </summary>
    Private Shared Sub NewDepreciation(ByVal assetID As Long, ByVal depreciationClassID As Long, ByVal purchaseOrder As String)
        Dim depreciations As New eaDepreciationDataSet()
        Dim depreciation As eaDepreciationDataSet.eaDepreciationRow = depreciations.eaDepreciation.NeweaDepreciationRow()
        depreciation.DepreciationPurchaseOrder = purchaseOrder
        depreciation.DepreciationPurchaseDate = New Date(2024, 3, 5)
        depreciation.DepreciationPurchaseCost = 1200D
        depreciation.DepreciationSalvageValue = 200D
        depreciation.DepreciationPeriod = 36
        depreciation.DepreciationCurrentValue = 1200D
        depreciation.AssetID = assetID
        ' DepreciationClassID is set and later read by column name, not through a typed property.
        depreciation("DepreciationClassID") = depreciationClassID
        depreciations.eaDepreciation.AddeaDepreciationRow(depreciation)
        Call New eaDepreciationDataAdapter().Update(depreciations)
    End Sub

    <Fact()> _
    Public Sub FillByDepreciationClassIDLoadsOnlyThatClassesDepreciations()
        ' The asset and the classes are inserted as raw SQL naming one column each. This works
        ' only if the schema lets their other columns be left out.
        Dim assetID As Long = InsertRow("INSERT INTO [eaAsset] ([AssetNo]) VALUES (@Name)", UniqueName("Asset "))
        Dim straightLine As Long = InsertRow("INSERT INTO [eaDepreciationClass] ([DepreciationClassName]) VALUES (@Name)", UniqueName("Class "))
        Dim reducingBalance As Long = InsertRow("INSERT INTO [eaDepreciationClass] ([DepreciationClassName]) VALUES (@Name)", UniqueName("Class "))
        Dim purchaseOrder As String = UniqueName("PO ")
        NewDepreciation(assetID, straightLine, purchaseOrder)
        NewDepreciation(assetID, reducingBalance, UniqueName("PO "))

        Dim loaded As New eaDepreciationDataSet()
        ' Two depreciations share the asset but differ in class. Exactly one row, the
        ' straight-line one with its purchase order, must come back.
        Call New eaDepreciationDataAdapter().FillByDepreciationClassID(loaded, straightLine)
        Assert.Equal(1, loaded.eaDepreciation.Count)
        Assert.Equal(purchaseOrder, loaded.eaDepreciation(0).DepreciationPurchaseOrder)
        Assert.Equal(straightLine, loaded.eaDepreciation(0)("DepreciationClassID"))
    End Sub

    <Fact()> _
    Public Sub DeletingADepreciationClassInUseThrowsInvalidDeleteAndKeepsTheClass()
        Dim methodID As Long = InsertRow("INSERT INTO [eaDepreciationClassMethod] ([DepreciationClassMethodDescription]) VALUES (@Name)", UniqueName("Method "))
        Dim classes As New eaDepreciationClassDataSet()
        ' The class row is added through the typed Add method with its column values in order. The
        ' adapter fills in DepreciationClassID on Update, and the ID is read from the row
        ' afterwards.
        classes.eaDepreciationClass.AddeaDepreciationClassRow(UniqueName("Class "), 10, 5, 0, methodID)
        Call New eaDepreciationClassDataAdapter().Update(classes)
        Dim classID As Long = classes.eaDepreciationClass(0).DepreciationClassID
        NewDepreciation(InsertRow("INSERT INTO [eaAsset] ([AssetNo]) VALUES (@Name)", UniqueName("Asset ")), classID, UniqueName("PO "))
        classes.eaDepreciationClass(0).Delete()

        ' Here the expected exception is the general Deklarit.InvalidDeleteException, and
        ' FillByDepreciationClassID returning True shows the class row was kept.
        Assert.Throws(Of Deklarit.InvalidDeleteException)(Sub() Call New eaDepreciationClassDataAdapter().Update(classes))
        Assert.True(New eaDepreciationClassDataAdapter().FillByDepreciationClassID(New eaDepreciationClassDataSet(), classID))
    End Sub

End Class
