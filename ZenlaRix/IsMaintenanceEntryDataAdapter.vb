' Declares the contract for filling an sMaintenanceEntryDataSet. Besides the unfiltered and paged
' overloads, it has a filtered Fill and FillPage over seven strings and a checked-out flag.
' GetRecordCount takes the same list, so counting and paging can share arguments.
Option Strict On
Option Explicit On 

Public Interface IsMaintenanceEntryDataAdapter

    Function FillPage(ByVal dataSet As sMaintenanceEntryDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sMaintenanceEntryDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Compared with IsCheckedOutDataAdapter, the list ends at boolIsCheckedOut with no disposed
    ''' flag, so code moved between the two must drop or add that argument.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsCheckedOut As Boolean) As Integer

    ''' <summary>
    ''' startRow and maxRows follow the eight criteria, and an implementation must take them in this
    ''' order.
    ''' </summary>
    Function FillPage(ByVal dataSet As ZenlaRix.sMaintenanceEntryDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsCheckedOut As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sMaintenanceEntryDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsCheckedOut As Boolean) As Integer

    Property Filter As String

End Interface
