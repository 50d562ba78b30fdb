' Declares the adapter contract for sDisposeDataSet. Its filtered members take the same seven
' strings and disposed flag as the asset and asset view adapters, in the same order. A caller can
' therefore build one set of arguments and use it for GetRecordCount, FillPage and Fill alike.
Option Strict On
Option Explicit On 

Public Interface IsDisposeDataAdapter

    Function FillPage(ByVal dataSet As sDisposeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sDisposeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' boolIsDisposed is a plain Boolean, so only True or False can be asked for; Nothing converts
    ''' to False.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sDisposeDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    ''' <summary>
    ''' Returns Integer like the other fill members; the declaration does not say what the number
    ''' stands for.
    ''' </summary>
    Function Fill(ByVal dataSet As ZenlaRix.sDisposeDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    Property Filter As String

End Interface
