' Declares unfiltered and paged filling of a vwCommsContactsDataSet, the same pair over
' System.Data.DataSet, a Filter property, and a GetRecordCount without parameters.
Option Strict On
Option Explicit On 

Public Interface IvwCommsContactsDataAdapter

    Function GetRecordCount() As Integer

    Function FillPage(ByVal dataSet As vwCommsContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCommsContactsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Property Filter As String

End Interface
