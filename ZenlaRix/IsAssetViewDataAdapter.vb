' Declares the adapter contract for sAssetViewDataSet, in the same shape as IsAssetDataAdapter. It
' has Fill and FillPage over the typed set and over System.Data.DataSet, and filtered versions
' that take seven strings plus a disposed flag. GetRecordCount takes those eight criteria, and
' there is a read-write Filter.
Option Strict On
Option Explicit On 

Public Interface IsAssetViewDataAdapter

    Function FillPage(ByVal dataSet As sAssetViewDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sAssetViewDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The criteria run location, site, condition, serial number, department, category, asset
    ''' number, then the flag. The filtered FillPage puts startRow and maxRows after them, so
    ''' positional calls break if a criterion is added or moved.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sAssetViewDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sAssetViewDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    ''' <summary>
    ''' Implementers must supply both accessors; nothing here ties its value to the filter
    ''' parameters of the other members.
    ''' </summary>
    Property Filter As String

End Interface
