Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the configuration business component: reads xConfigurationsDataSet by key, in full
''' or one page at a time, and writes it back.
''' </summary>
Public Interface IxConfigurationsDataAdapter

    Property Transaction() As System.Data.IDbTransaction

    Property MissingMappingAction() As System.Data.MissingMappingAction

    Property MissingSchemaAction() As System.Data.MissingSchemaAction

    ReadOnly Property TableMappings() As System.Data.ITableMappingCollection

    Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable()

    Function Fill(ByVal dataSet As xConfigurationsDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer

    Function Fill(ByVal dataSet As xConfigurationsDataSet, ByVal dataRecord As System.Data.DataRow) As Integer

    ''' <summary>
    ''' Loads the one row with this key; throws when there is none.
    ''' </summary>
    Function Fill(ByVal dataSet As xConfigurationsDataSet, ByVal configurationKey As String, ByVal configurationPC As String) As Integer

    Function Fill(ByVal dataSet As xConfigurationsDataSet) As Integer

    ''' <summary>
    ''' Returns Boolean, where Fill with the same arguments returns Integer.
    ''' </summary>
    Function FillByConfigurationKeyConfigurationPC(ByVal dataSet As xConfigurationsDataSet, ByVal configurationKey As String, ByVal configurationPC As String) As Boolean

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function FillPage(ByVal dataSet As xConfigurationsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount() As Integer

    Function GetFillParameters() As System.Data.IDataParameter()

    Function Update(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
