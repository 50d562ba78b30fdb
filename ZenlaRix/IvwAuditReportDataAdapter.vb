' Declares filling a vwAuditReportDataSet whole or by page, with System.Data.DataSet overloads and
' a Filter property. There is no filtered fill, and GetRecordCount takes no arguments.
Option Strict On
Option Explicit On 

Public Interface IvwAuditReportDataAdapter

    Function GetRecordCount() As Integer

    Function FillPage(ByVal dataSet As vwAuditReportDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAuditReportDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Property Filter As String

End Interface
