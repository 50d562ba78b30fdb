Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwReportMaintenaceByAsset data provider: the transactions of the assets by asset
''' number.
''' </summary>
Public Interface IvwReportMaintenaceByAssetDataAdapter

    Function FillPage(ByVal dataSet As vwReportMaintenaceByAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReportMaintenaceByAssetDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal strAssetNo As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwReportMaintenaceByAssetDataSet, ByVal strAssetNo As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwReportMaintenaceByAssetDataSet, ByVal strAssetNo As String) As Integer

    Property Filter As String

End Interface
