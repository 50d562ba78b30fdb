Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwTransactionAllTypes data provider: the transactions of one asset, of every
''' type, with the name of the user, the reason and the type description.
''' </summary>
Public Interface IvwTransactionAllTypesDataAdapter

    Function FillPage(ByVal dataSet As vwTransactionAllTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwTransactionAllTypesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal intAssetID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwTransactionAllTypesDataSet, ByVal intAssetID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwTransactionAllTypesDataSet, ByVal intAssetID As Integer) As Integer

    Property Filter As String

End Interface
