' Declares filling a vwCountriesDataSet whole or by page, with System.Data.DataSet overloads and
' versions narrowed by code and name. GetRecordCount repeats that pair.
Option Strict On
Option Explicit On 

Public Interface IvwCountriesDataAdapter

    Function FillPage(ByVal dataSet As vwCountriesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCountriesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Same two String parameters, in the same order, as IsCompaniesDataAdapter; reversed arguments
    ''' compile unnoticed.
    ''' </summary>
    Function GetRecordCount(ByVal strCode As String, ByVal strName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwCountriesDataSet, ByVal strCode As String, ByVal strName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwCountriesDataSet, ByVal strCode As String, ByVal strName As String) As Integer

    Property Filter As String

End Interface
