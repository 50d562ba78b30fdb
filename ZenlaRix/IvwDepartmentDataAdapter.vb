' Declares filling a vwDepartmentDataSet whole, by page, through System.Data.DataSet overloads, or
' by a code string. GetRecordCount accepts the same code.
Option Strict On
Option Explicit On 

Public Interface IvwDepartmentDataAdapter

    Function FillPage(ByVal dataSet As vwDepartmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwDepartmentDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The filtered FillPage takes this code, then startRow, then maxRows.
    ''' </summary>
    Function GetRecordCount(ByVal strCode As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwDepartmentDataSet, ByVal strCode As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwDepartmentDataSet, ByVal strCode As String) As Integer

    Property Filter As String

End Interface
