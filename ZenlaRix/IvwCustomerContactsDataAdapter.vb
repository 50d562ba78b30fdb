Option Strict On
Option Explicit On 

Public Interface IvwCustomerContactsDataAdapter

    Function FillPage(ByVal dataSet As vwCustomerContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCustomerContactsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Every criterion is String, so any ordering of them compiles, and named arguments are the
    ''' only guard against a swapped pair.
    ''' </summary>
    Function GetRecordCount(ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwCustomerContactsDataSet, ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwCustomerContactsDataSet, ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String) As Integer

    Property Filter As String

End Interface
