Option Strict On
Option Explicit On 

Public Interface IvwDepreciationByAssetNoDataAdapter

    Function FillPage(ByVal dataSet As vwDepreciationByAssetNoDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwDepreciationByAssetNoDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The criterion is an Integer ID, not a string asset number, whatever the data set name
    ''' suggests; Nothing passed here becomes 0.
    ''' </summary>
    Function GetRecordCount(ByVal intAssetID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwDepreciationByAssetNoDataSet, ByVal intAssetID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwDepreciationByAssetNoDataSet, ByVal intAssetID As Integer) As Integer

    Property Filter As String

End Interface
