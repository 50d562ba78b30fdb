Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwMobileAsset data provider: the new assets scanned on the handheld, by asset
''' number.
''' </summary>
Public Interface IvwMobileAssetDataAdapter

    Function FillPage(ByVal dataSet As vwMobileAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwMobileAssetDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal strAssetNo As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwMobileAssetDataSet, ByVal strAssetNo As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwMobileAssetDataSet, ByVal strAssetNo As String) As Integer

    Property Filter As String

End Interface
