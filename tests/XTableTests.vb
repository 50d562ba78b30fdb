Imports Xunit
Imports ZenlaRix

''' <summary>
''' The x tables' adapters on the database of the data tests: an address (identity key) under its
''' type, company, suburb, state, postcode and country (foreign keys). Each test makes its own rows.
''' </summary>
<Collection("Data")> _
Public Class XTableTests

    ''' <summary>
    ''' The name is the prefix plus the first 12 of the 32 hex digits of a GUID in "N" format, for
    ''' example "State " followed by 12 digits. Names therefore differ across tests and runs on the
    ''' shared database.
    ''' </summary>
    Private Shared Function UniqueName(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    ''' <summary>The key of a new state.</summary>
    Private Shared Function NewState(ByVal name As String) As Long
        Dim states As New xStatesDataSet()
        Dim state As xStatesDataSet.xStatesRow = states.xStates.NewxStatesRow()
        state.StateName = name
        states.xStates.AddxStatesRow(state)
        ' Update inserts the row. The StateID read next is the key the adapter writes back into
        ' the same row.
        Call New xStatesDataAdapter().Update(states)
        Return state.StateID
    End Function

    ''' <summary>A new address row (not yet saved) whose parents all exist, in the state given.</summary>
    Private Shared Function NewAddress(ByVal stateID As Long) As xAddressesDataSet
        ' Each parent is saved through its own adapter before the address refers to its key,
        ' because the address's foreign keys need existing rows.
        Dim types As New xAddressTypesDataSet()
        types.xAddressTypes.AddxAddressTypesRow(UniqueName("Postal "), True)
        Call New xAddressTypesDataAdapter().Update(types)
        Dim companyTypes As New xCompanyTypesDataSet()
        ' The company type "Customer" and the postcode "3000" are not unique, so each call inserts
        ' another row with the same text.
        companyTypes.xCompanyTypes.AddxCompanyTypesRow("Customer", True)
        Call New xCompanyTypesDataAdapter().Update(companyTypes)
        Dim companies As New xCompaniesDataSet()
        Dim company As xCompaniesDataSet.xCompaniesRow = companies.xCompanies.NewxCompaniesRow()
        company.CompanyName = UniqueName("Company ")
        company.CompanyIsActive = True
        company.CompanyTypeID = companyTypes.xCompanyTypes(0).CompanyTypeID
        companies.xCompanies.AddxCompaniesRow(company)
        Call New xCompaniesDataAdapter().Update(companies)
        Dim suburbs As New xSuburbsDataSet()
        suburbs.xSuburbs.AddxSuburbsRow(UniqueName("Suburb "))
        Call New xSuburbsDataAdapter().Update(suburbs)
        Dim postcodes As New xPostcodesDataSet()
        postcodes.xPostcodes.AddxPostcodesRow("3000")
        Call New xPostcodesDataAdapter().Update(postcodes)
        Dim countries As New xCountriesDataSet()
        Dim country As xCountriesDataSet.xCountriesRow = countries.xCountries.NewxCountriesRow()
        country.CountryName = UniqueName("Country ")
        countries.xCountries.AddxCountriesRow(country)
        Call New xCountriesDataAdapter().Update(countries)

        ' The address row is added but not saved, so the caller chooses when Update runs and can
        ' expect it to fail. The stateID is used as given, without a check.
        Dim addresses As New xAddressesDataSet()
        Dim address As xAddressesDataSet.xAddressesRow = addresses.xAddresses.NewxAddressesRow()
        address.AddressTypeID = types.xAddressTypes(0).AddressTypeID
        address.CompanyID = company.CompanyID
        address.AddressLine1 = "1 Main Street"
        address.SuburbID = suburbs.xSuburbs(0).SuburbID
        address.StateID = stateID
        address.PostcodeID = postcodes.xPostcodes(0).PostcodeID
        address.CountryID = country.CountryID
        addresses.xAddresses.AddxAddressesRow(address)
        Return addresses
    End Function

    Private Shared Function LoadAddress(ByVal addressID As Long) As xAddressesDataSet
        Dim addresses As New xAddressesDataSet()
        ' Fill by key throws xAddressesNotFoundException when no row has that key, as the end of
        ' the first test relies on.
        Call New xAddressesDataAdapter().Fill(addresses, addressID)
        Return addresses
    End Function

    <Fact()> _
    Public Sub AddressIsInsertedReadUpdatedAndDeleted()
        Dim stateID As Long = NewState(UniqueName("State "))
        Dim addresses As xAddressesDataSet = NewAddress(stateID)
        Call New xAddressesDataAdapter().Update(addresses)
        ' AddressID is the identity the database assigned, written back into the row by the Update
        ' above.
        Dim addressID As Long = addresses.xAddresses(0).AddressID
        Assert.True(addressID > 0)

        Dim loaded As xAddressesDataSet = LoadAddress(addressID)
        Assert.Equal("1 Main Street", loaded.xAddresses(0).AddressLine1)
        Assert.Equal(stateID, loaded.xAddresses(0).StateID)
        Dim byState As New xAddressesDataSet()
        ' The state was created just for this test, so exactly one address can be filled under it.
        Call New xAddressesDataAdapter().FillByStateID(byState, stateID)
        Assert.Equal(1, byState.xAddresses.Count)

        ' Changing a loaded row marks it modified, so the next Update writes the change instead of
        ' inserting a row.
        loaded.xAddresses(0).AddressLine2 = "Level 2"
        Call New xAddressesDataAdapter().Update(loaded)
        Dim updated As xAddressesDataSet = LoadAddress(addressID)
        Assert.Equal("Level 2", updated.xAddresses(0).AddressLine2)

        updated.xAddresses(0).Delete()
        Call New xAddressesDataAdapter().Update(updated)
        ' FillByAddressID returns False when no row matches, whereas LoadAddress's Fill throws for
        ' the same missing key.
        Assert.False(New xAddressesDataAdapter().FillByAddressID(New xAddressesDataSet(), addressID))
        Assert.Throws(Of xAddressesDataAdapter.xAddressesNotFoundException)(Sub() LoadAddress(addressID))
    End Sub

    <Fact()> _
    Public Sub AddressInAMissingStateThrowsForeignKeyNotFoundAndIsNotSaved()
        ' Long.MaxValue is taken as a state key that no saved state has, so saving the address
        ' must fail its state foreign key.
        Dim addresses As xAddressesDataSet = NewAddress(Long.MaxValue)
        Dim ex As Exception = Assert.Throws(Of xAddressesDataAdapter.xStatesForeignKeyNotFoundException)( _
            Sub() Call New xAddressesDataAdapter().Update(addresses))
        Assert.Equal("State does not exist.", ex.Message)
        ' A count of zero under that key shows that the refused address was not saved.
        Assert.Equal(0, New xAddressesDataAdapter().GetRecordCountByStateID(Long.MaxValue))
    End Sub

    <Fact()> _
    Public Sub DeletingAStateWithAddressesThrowsInvalidDeleteAndKeepsTheState()
        Dim stateID As Long = NewState(UniqueName("State "))
        ' Saving an address under the new state gives the state a child row that blocks its
        ' deletion.
        Call New xAddressesDataAdapter().Update(NewAddress(stateID))
        Dim states As New xStatesDataSet()
        Call New xStatesDataAdapter().Fill(states, stateID)
        states.xStates(0).Delete()
        Assert.Throws(Of xStatesDataAdapter.xAddressesInvalidDeleteException)(Sub() Call New xStatesDataAdapter().Update(states))
        ' FillByStateID still returns True, so the refused delete left the state in the database.
        Assert.True(New xStatesDataAdapter().FillByStateID(New xStatesDataSet(), stateID))
    End Sub

End Class
