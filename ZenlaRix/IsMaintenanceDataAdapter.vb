' Declares filling an sMaintenanceDataSet whole, by page, through System.Data.DataSet overloads,
' or by one Integer, intOccursID. GetRecordCount takes that same Integer.
Option Strict On
Option Explicit On 

Public Interface IsMaintenanceDataAdapter

    Function FillPage(ByVal dataSet As sMaintenanceDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sMaintenanceDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' An Integer argument cannot be null; Nothing passed here becomes 0.
    ''' </summary>
    Function GetRecordCount(ByVal intOccursID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sMaintenanceDataSet, _
        ByVal intOccursID As Integer, _
        ByVal startRow As Integer, _
        ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sMaintenanceDataSet, _
    ByVal intOccursID As Integer) As Integer

    Property Filter As String

End Interface
