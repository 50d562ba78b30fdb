' Declares the contract for filling a vwAssetIsCheckedOutDataSet in full, by page, through
' System.Data.DataSet overloads, or filtered. The filtered members and GetRecordCount share nine
' criteria, in the same order: a checked-out flag, seven strings and a disposed flag.
Option Strict On
Option Explicit On 

Public Interface IvwAssetIsCheckedOutDataAdapter

    Function FillPage(ByVal dataSet As vwAssetIsCheckedOutDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAssetIsCheckedOutDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The checked-out flag comes first and the asset number second, an order unlike the other
    ''' asset interfaces. Arguments copied from those calls still compile, since the strings share
    ''' one type, but they land in different parameters.
    ''' </summary>
    Function GetRecordCount(ByVal boolIsCheckedOut As Boolean, ByVal strAssetNo As String, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal boolIsDisposed As Boolean) As Integer

    ''' <summary>
    ''' startRow and maxRows sit after boolIsDisposed, making eleven arguments after the data set.
    ''' </summary>
    Function FillPage(ByVal dataSet As ZenlaRix.vwAssetIsCheckedOutDataSet, ByVal boolIsCheckedOut As Boolean, ByVal strAssetNo As String, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAssetIsCheckedOutDataSet, ByVal boolIsCheckedOut As Boolean, ByVal strAssetNo As String, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal boolIsDisposed As Boolean) As Integer

    Property Filter As String

End Interface
