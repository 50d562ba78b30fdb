Option Strict On
Option Explicit On 

''' <summary>
''' Location contract without criteria overloads. Page totals can only come from the
''' parameterless GetRecordCount.
''' </summary>
Public Interface IvwCommsLocationDataAdapter

    Function GetRecordCount() As Integer

    Function FillPage(ByVal dataSet As vwCommsLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCommsLocationDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Property Filter As String

End Interface
