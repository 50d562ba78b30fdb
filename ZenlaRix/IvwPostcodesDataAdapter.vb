Option Strict On
Option Explicit On 

''' <summary>
''' Contract for postcodes narrowed by their number.
''' </summary>
Public Interface IvwPostcodesDataAdapter

    Function FillPage(ByVal dataSet As vwPostcodesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwPostcodesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strPostcodeNumber As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwPostcodesDataSet, ByVal strPostcodeNumber As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwPostcodesDataSet, ByVal strPostcodeNumber As String) As Integer

    Property Filter As String

End Interface
