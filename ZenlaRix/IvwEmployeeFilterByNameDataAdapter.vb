Option Strict On
Option Explicit On 

Public Interface IvwEmployeeFilterByNameDataAdapter

    Function FillPage(ByVal dataSet As vwEmployeeFilterByNameDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwEmployeeFilterByNameDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' First name comes before last name in every filtered member, and passing them reversed still
    ''' compiles.
    ''' </summary>
    Function GetRecordCount(ByVal strFirstName As String, ByVal strLastName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwEmployeeFilterByNameDataSet, ByVal strFirstName As String, ByVal strLastName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwEmployeeFilterByNameDataSet, ByVal strFirstName As String, ByVal strLastName As String) As Integer

    Property Filter As String

End Interface
