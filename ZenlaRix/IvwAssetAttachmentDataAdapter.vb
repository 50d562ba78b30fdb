Option Strict On
Option Explicit On 

Public Interface IvwAssetAttachmentDataAdapter

    Function FillPage(ByVal dataSet As vwAssetAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAssetAttachmentDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Paged and unpaged filtered calls share this ID, so the count and each page are requested
    ''' with the same value.
    ''' </summary>
    Function GetRecordCount(ByVal intAssetID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAssetAttachmentDataSet, ByVal intAssetID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAssetAttachmentDataSet, ByVal intAssetID As Integer) As Integer

    Property Filter As String

End Interface
