Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwReportCheckOutEmployee data provider: the current transactions of the checked
''' out assets whose contact is an employee (a contact of company 1).
''' </summary>
Public Interface IvwReportCheckOutEmployeeDataAdapter

    Function FillPage(ByVal dataSet As vwReportCheckOutEmployeeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReportCheckOutEmployeeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function GetRecordCount() As Integer

    Property Filter As String

End Interface
