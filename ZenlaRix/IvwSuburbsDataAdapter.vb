Option Strict On
Option Explicit On 

''' <summary>
''' Contract for suburbs narrowed by their name.
''' </summary>
Public Interface IvwSuburbsDataAdapter

    Function FillPage(ByVal dataSet As vwSuburbsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwSuburbsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strSuburb As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwSuburbsDataSet, ByVal strSuburb As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwSuburbsDataSet, ByVal strSuburb As String) As Integer

    Property Filter As String

End Interface
