Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the transaction type list that vwTransactionTypesDataAdapter fills.
''' </summary>
Public Interface IvwTransactionTypesDataAdapter

    ''' <summary>
    ''' Fill on an untyped DataSet takes no description, unlike the typed overload that follows.
    ''' </summary>
    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function Fill(ByVal dataSet As vwTransactionTypesDataSet, ByVal strTypeDescription As String) As Integer

    ''' <summary>
    ''' Pass FillPage the same strTypeDescription as GetRecordCount, so the total and the pages
    ''' cover the same rows.
    ''' </summary>
    Function FillPage(ByVal dataSet As vwTransactionTypesDataSet, ByVal strTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount(ByVal strTypeDescription As String) As Integer

End Interface
