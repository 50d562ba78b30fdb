Option Strict On
Option Explicit On 

Public Interface IvwAssetTypeMobileDataAdapter

    Function FillPage(ByVal dataSet As vwAssetTypeMobileDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAssetTypeMobileDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Same parameter list as IvwAssetTypeDataAdapter; the two differ only in the typed data set
    ''' their fill members accept.
    ''' </summary>
    Function GetRecordCount(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAssetTypeMobileDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAssetTypeMobileDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer

    ''' <summary>
    ''' Read-write, so an implementer must provide both Get and Set.
    ''' </summary>
    Property Filter As String

End Interface
