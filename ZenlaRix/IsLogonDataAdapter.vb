' Declares filling an sLogonDataSet whole or by page, with variants narrowed by a name, a password
' string and an active flag. GetRecordCount takes those three in the same order.
Option Strict On
Option Explicit On 

Public Interface IsLogonDataAdapter

    Function FillPage(ByVal dataSet As sLogonDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sLogonDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The password travels as a plain String parameter; the declaration says nothing of how it is
    ''' compared.
    ''' </summary>
    Function GetRecordCount(ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sLogonDataSet, ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sLogonDataSet, ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean) As Integer

    Property Filter As String

End Interface
