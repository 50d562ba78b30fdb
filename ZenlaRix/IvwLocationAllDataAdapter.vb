' Declares filling a vwLocationAllDataSet whole or by page, with System.Data.DataSet overloads and
' variants narrowed by a location name. That name is the one argument GetRecordCount takes.
Option Strict On
Option Explicit On 

Public Interface IvwLocationAllDataAdapter

    Function FillPage(ByVal dataSet As vwLocationAllDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwLocationAllDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Unlike IvwLocationDataAdapter, there is no site ID ahead of the name.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwLocationAllDataSet, ByVal strLocationName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwLocationAllDataSet, ByVal strLocationName As String) As Integer

    Property Filter As String

End Interface
