Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwMaintenanceReport data provider: every asset with its next maintenance, type
''' description and condition.
''' </summary>
Public Interface IvwMaintenanceReportDataAdapter

    Function FillPage(ByVal dataSet As vwMaintenanceReportDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwMaintenanceReportDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function GetRecordCount() As Integer

    Property Filter As String

End Interface
