Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the location report, which vwReportLocationDataAdapter fills by site description.
''' </summary>
Public Interface IvwReportLocationDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function Fill(ByVal dataSet As vwReportLocationDataSet, ByVal strSiteDescription As String) As Integer

    Function FillPage(ByVal dataSet As vwReportLocationDataSet, ByVal strSiteDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount(ByVal strSiteDescription As String) As Integer

End Interface
