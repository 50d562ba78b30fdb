Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwMaintenance data provider: the maintenance plan of one ID with how often it
''' occurs.
''' </summary>
Public Interface IvwMaintenanceDataAdapter

    Function FillPage(ByVal dataSet As vwMaintenanceDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwMaintenanceDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal intMaintenanceID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwMaintenanceDataSet, ByVal intMaintenanceID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwMaintenanceDataSet, ByVal intMaintenanceID As Integer) As Integer

    Property Filter As String

End Interface
