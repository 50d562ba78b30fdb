Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwReportCheckOutCompany data provider: the current transactions of the checked
''' out assets whose contact belongs to a company of the given name.
''' </summary>
Public Interface IvwReportCheckOutCompanyDataAdapter

    Function FillPage(ByVal dataSet As vwReportCheckOutCompanyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReportCheckOutCompanyDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal strName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwReportCheckOutCompanyDataSet, ByVal strName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwReportCheckOutCompanyDataSet, ByVal strName As String) As Integer

    Property Filter As String

End Interface
