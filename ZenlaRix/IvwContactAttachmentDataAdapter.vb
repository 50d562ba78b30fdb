Option Strict On
Option Explicit On 

Public Interface IvwContactAttachmentDataAdapter

    Function FillPage(ByVal dataSet As vwContactAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwContactAttachmentDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The filtered FillPage adds startRow and maxRows after this ID, in that order.
    ''' </summary>
    Function GetRecordCount(ByVal intContactAttachmentID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwContactAttachmentDataSet, ByVal intContactAttachmentID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwContactAttachmentDataSet, ByVal intContactAttachmentID As Integer) As Integer

    Property Filter As String

End Interface
