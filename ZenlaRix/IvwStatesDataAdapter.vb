Option Strict On
Option Explicit On 

''' <summary>
''' Contract for states narrowed by their name.
''' </summary>
Public Interface IvwStatesDataAdapter

    Function FillPage(ByVal dataSet As vwStatesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwStatesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwStatesDataSet, ByVal strName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwStatesDataSet, ByVal strName As String) As Integer

    Property Filter As String

End Interface
