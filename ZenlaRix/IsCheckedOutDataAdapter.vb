Option Strict On
Option Explicit On 

Public Interface IsCheckedOutDataAdapter

    Function FillPage(ByVal dataSet As sCheckedOutDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sCheckedOutDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Condition is absent here and asset type description is present, unlike the asset interfaces.
    ''' The two Booleans sit side by side, and swapping them compiles without warning because they
    ''' share a type.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsCheckedOut As Boolean, ByVal boolIsDisposed As Boolean) As Integer

    ''' <summary>
    ''' startRow and maxRows come last, after every criterion. As Integers they admit negative
    ''' values, so the declaration alone puts no bound on them.
    ''' </summary>
    Function FillPage(ByVal dataSet As ZenlaRix.sCheckedOutDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsCheckedOut As Boolean, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sCheckedOutDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsCheckedOut As Boolean, ByVal boolIsDisposed As Boolean) As Integer

    Property Filter As String

End Interface
