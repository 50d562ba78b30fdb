Option Strict On
Option Explicit On 

''' <summary>
''' Contract with no criteria overloads. Nothing the caller passes can narrow the parameterless
''' GetRecordCount.
''' </summary>
Public Interface IvwCommsAssetTypeDataAdapter

    Function GetRecordCount() As Integer

    Function FillPage(ByVal dataSet As vwCommsAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCommsAssetTypeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Property Filter As String

End Interface
