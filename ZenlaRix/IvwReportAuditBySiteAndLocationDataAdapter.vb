Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwReportAuditBySiteAndLocation data provider: the transactions into the
''' locations and sites of the given names, with the asset number and the name of the user.
''' </summary>
Public Interface IvwReportAuditBySiteAndLocationDataAdapter

    Function FillPage(ByVal dataSet As vwReportAuditBySiteAndLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReportAuditBySiteAndLocationDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwReportAuditBySiteAndLocationDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwReportAuditBySiteAndLocationDataSet, ByVal strLocationName As String, ByVal strSiteName As String) As Integer

    Property Filter As String

End Interface
