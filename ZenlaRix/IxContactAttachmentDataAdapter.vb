Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the contact attachment business component: fills and writes back xContactAttachmentDataSet.
''' </summary>
Public Interface IxContactAttachmentDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function Update(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
