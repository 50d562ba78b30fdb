Option Strict On
Option Explicit On 

Public Interface IvwContactAttachmentTypeDataAdapter

    Function FillPage(ByVal dataSet As vwContactAttachmentTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwContactAttachmentTypeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' As a String, the description may be passed as Nothing; the declaration leaves its treatment
    ''' to implementers.
    ''' </summary>
    Function GetRecordCount(ByVal strAttachmentTypeDescription As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwContactAttachmentTypeDataSet, ByVal strAttachmentTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwContactAttachmentTypeDataSet, ByVal strAttachmentTypeDescription As String) As Integer

    Property Filter As String

End Interface
