Option Strict On
Option Explicit On 

''' <summary>
''' Contract for salutations narrowed by their name.
''' </summary>
Public Interface IvwSaluteDataAdapter

    Function FillPage(ByVal dataSet As vwSaluteDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwSaluteDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strSalute As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwSaluteDataSet, ByVal strSalute As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwSaluteDataSet, ByVal strSalute As String) As Integer

    Property Filter As String

End Interface
