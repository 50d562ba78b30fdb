Option Strict On
Option Explicit On 

''' <summary>
''' Contract for the contacts of one company who are not its employees.
''' </summary>
Public Interface IvwNonEmployeeContactsDataAdapter

    Function FillPage(ByVal dataSet As vwNonEmployeeContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwNonEmployeeContactsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal intCompanyID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwNonEmployeeContactsDataSet, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwNonEmployeeContactsDataSet, ByVal intCompanyID As Integer) As Integer

    Property Filter As String

End Interface
