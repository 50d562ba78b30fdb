Option Strict On
Option Explicit On 

Public Interface IvwConfigurationsDataAdapter

    Function FillPage(ByVal dataSet As vwConfigurationsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwConfigurationsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' All three criteria are String, so reordering them still compiles; named arguments keep key,
    ''' value and PC apart.
    ''' </summary>
    Function GetRecordCount(ByVal strKey As String, ByVal strValue As String, ByVal strPC As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwConfigurationsDataSet, ByVal strKey As String, ByVal strValue As String, ByVal strPC As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwConfigurationsDataSet, ByVal strKey As String, ByVal strValue As String, ByVal strPC As String) As Integer

    Property Filter As String

End Interface
