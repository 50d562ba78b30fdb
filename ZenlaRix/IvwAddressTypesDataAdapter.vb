' Declares filling a vwAddressTypesDataSet whole, by page, through System.Data.DataSet overloads,
' or by a single address type string. GetRecordCount takes the same argument.
Option Strict On
Option Explicit On 

Public Interface IvwAddressTypesDataAdapter

    Function FillPage(ByVal dataSet As vwAddressTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAddressTypesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Unlike the Integer keys elsewhere, this String parameter can receive Nothing; how that is
    ''' handled is up to implementers.
    ''' </summary>
    Function GetRecordCount(ByVal strAddressType As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAddressTypesDataSet, ByVal strAddressType As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAddressTypesDataSet, ByVal strAddressType As String) As Integer

    Property Filter As String

End Interface
