Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwMissingStockByLocation data provider: the assets missing from one location,
''' with the location and its site, and the serial number, department, type and category of each
''' asset.
''' </summary>
Public Interface IvwMissingStockByLocationDataAdapter

    Function FillPage(ByVal dataSet As vwMissingStockByLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwMissingStockByLocationDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal intLocationID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwMissingStockByLocationDataSet, ByVal intLocationID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwMissingStockByLocationDataSet, ByVal intLocationID As Integer) As Integer

    Property Filter As String

End Interface
