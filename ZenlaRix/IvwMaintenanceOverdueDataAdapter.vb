Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwMaintenanceOverdue data provider: the checked out assets whose due back date
''' has passed, with their location, site, condition, department, type and category.
''' </summary>
Public Interface IvwMaintenanceOverdueDataAdapter

    Function FillPage(ByVal dataSet As vwMaintenanceOverdueDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwMaintenanceOverdueDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function GetRecordCount() As Integer

    Property Filter As String

End Interface
