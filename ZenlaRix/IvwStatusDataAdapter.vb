Option Strict On
Option Explicit On 

''' <summary>
''' Contract for status rows narrowed by their name.
''' </summary>
Public Interface IvwStatusDataAdapter

    Function FillPage(ByVal dataSet As vwStatusDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwStatusDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strStatus As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwStatusDataSet, ByVal strStatus As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwStatusDataSet, ByVal strStatus As String) As Integer

    Property Filter As String

End Interface
