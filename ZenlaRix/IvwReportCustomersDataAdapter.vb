Option Strict On
Option Explicit On 

''' <summary>
''' Contract for the addresses of the active customer companies, by company name.
''' </summary>
Public Interface IvwReportCustomersDataAdapter

    Function FillPage(ByVal dataSet As vwReportCustomersDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReportCustomersDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strCompanyName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwReportCustomersDataSet, ByVal strCompanyName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwReportCustomersDataSet, ByVal strCompanyName As String) As Integer

    Property Filter As String

End Interface
