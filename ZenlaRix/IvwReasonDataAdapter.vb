Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwReason data provider: reasons by description.
''' </summary>
Public Interface IvwReasonDataAdapter

    Function FillPage(ByVal dataSet As vwReasonDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwReasonDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same criteria to the count and the pages, so that page totals agree.
    ''' </summary>
    Function GetRecordCount(ByVal strReasonDescription As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwReasonDataSet, ByVal strReasonDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwReasonDataSet, ByVal strReasonDescription As String) As Integer

    Property Filter As String

End Interface
