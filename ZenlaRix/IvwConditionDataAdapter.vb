' Declares filling a vwConditionDataSet whole, by page, through System.Data.DataSet overloads, or
' by a description and an active flag. GetRecordCount takes the same two arguments.
Option Strict On
Option Explicit On 

Public Interface IvwConditionDataAdapter

    Function FillPage(ByVal dataSet As vwConditionDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwConditionDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The description comes first and the flag second in every filtered member here.
    ''' </summary>
    Function GetRecordCount(ByVal strDescription As String, ByVal boolIsActive As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwConditionDataSet, ByVal strDescription As String, ByVal boolIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwConditionDataSet, ByVal strDescription As String, ByVal boolIsActive As Boolean) As Integer

    Property Filter As String

End Interface
