Option Strict On
Option Explicit On 

Public Interface IvwContactsCheckCodeDataAdapter

    Function FillPage(ByVal dataSet As vwContactsCheckCodeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwContactsCheckCodeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Same single-String criterion shape as IvwDepartmentDataAdapter, but over a different data
    ''' set type.
    ''' </summary>
    Function GetRecordCount(ByVal strCode As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwContactsCheckCodeDataSet, ByVal strCode As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwContactsCheckCodeDataSet, ByVal strCode As String) As Integer

    Property Filter As String

End Interface
