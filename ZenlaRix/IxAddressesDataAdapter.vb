Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the address business component: reads xAddressesDataSet by key or by AddressTypeID,
''' CompanyID, SuburbID, StateID, PostcodeID, CountryID, in full or one page at a time, and writes
''' it back.
''' </summary>
Public Interface IxAddressesDataAdapter

    ''' <summary>
    ''' Transaction is a System.Data.IDbTransaction; a caller that needs several fills or updates to
    ''' run as one unit sets it first.
    ''' </summary>
    Property Transaction() As System.Data.IDbTransaction

    ''' <summary>
    ''' Decides what Fill does with source columns or tables that have no mapping, using the
    ''' standard ADO.NET enum.
    ''' </summary>
    Property MissingMappingAction() As System.Data.MissingMappingAction

    ''' <summary>
    ''' Decides what Fill does when the target DataSet lacks a table or column the source returns.
    ''' </summary>
    Property MissingSchemaAction() As System.Data.MissingSchemaAction

    ReadOnly Property TableMappings() As System.Data.ITableMappingCollection

    ''' <summary>
    ''' The schemaType choice between Source and Mapped decides whether table mappings apply to the
    ''' returned tables.
    ''' </summary>
    Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable()

    ''' <summary>
    ''' Two overloads take a single record, one as an IDataRecord and one as a DataRow, rather than
    ''' a key.
    ''' </summary>
    Function Fill(ByVal dataSet As xAddressesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer

    Function Fill(ByVal dataSet As xAddressesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer

    ''' <summary>
    ''' Loads the one row with this key; throws when there is none.
    ''' </summary>
    Function Fill(ByVal dataSet As xAddressesDataSet, ByVal addressID As Int64) As Integer

    Function Fill(ByVal dataSet As xAddressesDataSet) As Integer

    ''' <summary>
    ''' Returns Boolean, where Fill with the same arguments returns Integer.
    ''' </summary>
    Function FillByAddressID(ByVal dataSet As xAddressesDataSet, ByVal addressID As Int64) As Boolean

    ''' <summary>
    ''' Each foreign key below has a matching trio of FillBy, FillPageBy and GetRecordCountBy taking
    ''' the same ID. A pager takes its total from the count and its rows from the page call, so both
    ''' must get the same ID.
    ''' </summary>
    Function FillByAddressTypeID(ByVal dataSet As xAddressesDataSet, ByVal addressTypeID As Int64) As Integer

    ''' <summary>
    ''' For example, 45 matching rows with maxRows 20 give three pages of 20, 20 and 5 rows.
    ''' </summary>
    Function FillPageByAddressTypeID(ByVal dataSet As xAddressesDataSet, ByVal addressTypeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCountByAddressTypeID(ByVal addressTypeID As Int64) As Integer

    ''' <summary>
    ''' Same trio pattern, keyed by companyID.
    ''' </summary>
    Function FillByCompanyID(ByVal dataSet As xAddressesDataSet, ByVal companyID As Int64) As Integer

    Function FillPageByCompanyID(ByVal dataSet As xAddressesDataSet, ByVal companyID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCountByCompanyID(ByVal companyID As Int64) As Integer

    Function FillBySuburbID(ByVal dataSet As xAddressesDataSet, ByVal suburbID As Int64) As Integer

    Function FillPageBySuburbID(ByVal dataSet As xAddressesDataSet, ByVal suburbID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCountBySuburbID(ByVal suburbID As Int64) As Integer

    ''' <summary>
    ''' Same trio pattern, keyed by stateID.
    ''' </summary>
    Function FillByStateID(ByVal dataSet As xAddressesDataSet, ByVal stateID As Int64) As Integer

    Function FillPageByStateID(ByVal dataSet As xAddressesDataSet, ByVal stateID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCountByStateID(ByVal stateID As Int64) As Integer

    Function FillByPostcodeID(ByVal dataSet As xAddressesDataSet, ByVal postcodeID As Int64) As Integer

    Function FillPageByPostcodeID(ByVal dataSet As xAddressesDataSet, ByVal postcodeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCountByPostcodeID(ByVal postcodeID As Int64) As Integer

    ''' <summary>
    ''' Same trio pattern, keyed by countryID.
    ''' </summary>
    Function FillByCountryID(ByVal dataSet As xAddressesDataSet, ByVal countryID As Int64) As Integer

    Function FillPageByCountryID(ByVal dataSet As xAddressesDataSet, ByVal countryID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCountByCountryID(ByVal countryID As Int64) As Integer

    ''' <summary>
    ''' The System.Data.IDataAdapter form, with no key or filter.
    ''' </summary>
    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Unfiltered counterpart of the FillPageBy methods. It pairs with the parameterless
    ''' GetRecordCount that follows.
    ''' </summary>
    Function FillPage(ByVal dataSet As xAddressesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount() As Integer

    ''' <summary>
    ''' Returns the parameters of the select command, as IDataAdapter defines.
    ''' </summary>
    Function GetFillParameters() As System.Data.IDataParameter()

    ''' <summary>
    ''' Per IDataAdapter, returns the number of rows successfully written back.
    ''' </summary>
    Function Update(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
