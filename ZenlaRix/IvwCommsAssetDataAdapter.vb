' Declares filling a vwCommsAssetDataSet whole, by page, through System.Data.DataSet overloads, or
' by site, location, department and asset type codes plus a disposed flag. GetRecordCount takes
' those five criteria in the same order.
Option Strict On
Option Explicit On 

Public Interface IvwCommsAssetDataAdapter

    Function FillPage(ByVal dataSet As vwCommsAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCommsAssetDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The four codes are all String, so a swapped pair compiles unnoticed; named arguments avoid
    ''' that. These parameters are codes, not the names the asset interfaces take.
    ''' </summary>
    Function GetRecordCount(ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwCommsAssetDataSet, ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwCommsAssetDataSet, ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean) As Integer

    Property Filter As String

End Interface
