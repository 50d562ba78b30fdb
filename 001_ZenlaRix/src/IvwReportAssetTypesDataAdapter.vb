Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the asset type report, which vwReportAssetTypesDataAdapter fills by supplier name.
''' </summary>
Public Interface IvwReportAssetTypesDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
