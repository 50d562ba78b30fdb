Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the maintenance company list that vwMaintenanceCompanyDataAdapter fills, with its transaction, order and filter.
''' </summary>
Public Interface IvwMaintenanceCompanyDataAdapter

    Property Transaction() As System.Data.IDbTransaction

    Property Order() As System.Collections.ArrayList

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Property Filter() As String

    Function FillPage(ByVal dataSet As vwMaintenanceCompanyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount() As Integer

End Interface
