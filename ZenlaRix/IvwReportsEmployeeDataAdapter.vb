Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the employee report that vwReportsEmployeeDataAdapter fills, in full or one page at a time.
''' </summary>
Public Interface IvwReportsEmployeeDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function Fill(ByVal dataSet As vwReportsEmployeeDataSet) As Integer

    Function FillPage(ByVal dataSet As vwReportsEmployeeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReportsEmployeeDataSet, ByVal strDepartmentCode As String) As Integer

    Function FillPage(ByVal dataSet As vwReportsEmployeeDataSet, ByVal strDepartmentCode As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount(ByVal strDepartmentCode As String) As Integer

End Interface
