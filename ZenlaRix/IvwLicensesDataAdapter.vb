' Declares filling a vwLicensesDataSet whole, by page, through System.Data.DataSet overloads, or
' by key and value strings. GetRecordCount takes the same two strings.
Option Strict On
Option Explicit On 

Public Interface IvwLicensesDataAdapter

    Function FillPage(ByVal dataSet As vwLicensesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwLicensesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Same key and value pair as IvwConfigurationsDataAdapter, without its third string, strPC.
    ''' </summary>
    Function GetRecordCount(ByVal strKey As String, ByVal strValue As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwLicensesDataSet, ByVal strKey As String, ByVal strValue As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwLicensesDataSet, ByVal strKey As String, ByVal strValue As String) As Integer

    Property Filter As String

End Interface
