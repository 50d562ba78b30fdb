' Declares filling an sAttachmentDataSet whole or by page, with System.Data.DataSet overloads and
' a Filter property. Unlike the filtered adapters, GetRecordCount here takes no arguments.
Option Strict On
Option Explicit On 

Public Interface IsAttachmentDataAdapter

    Function GetRecordCount() As Integer

    Function FillPage(ByVal dataSet As sAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sAttachmentDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Property Filter As String

End Interface
