' Declares filling a vwAssetTypeDataSet whole, by page, through System.Data.DataSet overloads, or
' by a type name and type description. GetRecordCount takes the same two strings.
Option Strict On
Option Explicit On 

Public Interface IvwAssetTypeDataAdapter

    Function FillPage(ByVal dataSet As vwAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAssetTypeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' IvwAssetTypeMobileDataAdapter declares an identical criteria list, so the same arguments fit
    ''' both. Name comes before description, and both are String.
    ''' </summary>
    Function GetRecordCount(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAssetTypeDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAssetTypeDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer

    Property Filter As String

End Interface
