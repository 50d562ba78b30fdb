' Declares filling a vwContactsDataSet whole, by page, through System.Data.DataSet overloads, or
' by code, first name, last name and company ID. GetRecordCount takes the same four.
Option Strict On
Option Explicit On 

Public Interface IvwContactsDataAdapter

    Function FillPage(ByVal dataSet As vwContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwContactsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The three strings come before the Integer company ID, and swapping first and last name
    ''' compiles since both are String.
    ''' </summary>
    Function GetRecordCount(ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwContactsDataSet, ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwContactsDataSet, ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer) As Integer

    Property Filter As String

End Interface
