Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwTransactionByType data provider: the transactions of one type for one asset,
''' with the name of the user.
''' </summary>
Public Interface IvwTransactionByTypeDataAdapter

    Function FillPage(ByVal dataSet As vwTransactionByTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwTransactionByTypeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal intTransactionTypeID As Integer, ByVal intAssetID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwTransactionByTypeDataSet, ByVal intTransactionTypeID As Integer, ByVal intAssetID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwTransactionByTypeDataSet, ByVal intTransactionTypeID As Integer, ByVal intAssetID As Integer) As Integer

    Property Filter As String

End Interface
