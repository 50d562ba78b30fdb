Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwMaintenanceOccurs data provider: maintenance occurrences by description.
''' </summary>
Public Interface IvwMaintenanceOccursDataAdapter

    Function FillPage(ByVal dataSet As vwMaintenanceOccursDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwMaintenanceOccursDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal strDescription As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwMaintenanceOccursDataSet, ByVal strDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwMaintenanceOccursDataSet, ByVal strDescription As String) As Integer

    Property Filter As String

End Interface
