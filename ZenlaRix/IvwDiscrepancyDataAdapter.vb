' Declares filling a vwDiscrepancyDataSet whole, by page, through System.Data.DataSet overloads,
' or by location ID, discrepancy asset number and status description. GetRecordCount takes those
' three in the same order.
Option Strict On
Option Explicit On 

Public Interface IvwDiscrepancyDataAdapter

    Function FillPage(ByVal dataSet As vwDiscrepancyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwDiscrepancyDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The Integer location ID comes first, so it cannot be confused with the two String criteria
    ''' that follow; those two can still be swapped without a compile error.
    ''' </summary>
    Function GetRecordCount(ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwDiscrepancyDataSet, ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwDiscrepancyDataSet, ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String) As Integer

    Property Filter As String

End Interface
