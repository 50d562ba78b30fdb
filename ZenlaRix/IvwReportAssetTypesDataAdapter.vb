Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the asset type report, which vwReportAssetTypesDataAdapter fills by supplier name.
''' </summary>
Public Interface IvwReportAssetTypesDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function Fill(ByVal dataSet As vwReportAssetTypesDataSet, ByVal strSupplierName As String) As Integer

    Function FillPage(ByVal dataSet As vwReportAssetTypesDataSet, ByVal strSupplierName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount(ByVal strSupplierName As String) As Integer

End Interface
