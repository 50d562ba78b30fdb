Option Strict On
Option Explicit On 

Public Interface IsMoveDataAdapter

    Function FillPage(ByVal dataSet As sMoveDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sMoveDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Asset type description replaces condition here. The flag is boolIsDisposed, not
    ''' boolIsCheckedOut as in IsMaintenanceEntryDataAdapter, although the two lists otherwise match
    ''' in order.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean) As Integer

    ''' <summary>
    ''' Each of the seven text criteria is String, so any reordering compiles; named arguments keep
    ''' calls correct.
    ''' </summary>
    Function FillPage(ByVal dataSet As ZenlaRix.sMoveDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sMoveDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean) As Integer

    Property Filter As String

End Interface
