' Declares filling a vwDefaultsDataSet whole or by page, with System.Data.DataSet overloads and
' variants keyed by one string, strKey. GetRecordCount also takes that string.
Option Strict On
Option Explicit On 

Public Interface IvwDefaultsDataAdapter

    Function FillPage(ByVal dataSet As vwDefaultsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwDefaultsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' A String key may be Nothing; the declaration does not say what that selects.
    ''' </summary>
    Function GetRecordCount(ByVal strKey As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwDefaultsDataSet, ByVal strKey As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwDefaultsDataSet, ByVal strKey As String) As Integer

    Property Filter As String

End Interface
