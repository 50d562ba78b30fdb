Option Strict On
Option Explicit On 

Public Interface IvwContactAssignedToDataAdapter

    Function FillPage(ByVal dataSet As vwContactAssignedToDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwContactAssignedToDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Integer cannot hold Nothing, so Nothing passed here arrives as 0.
    ''' </summary>
    Function GetRecordCount(ByVal intCompanyID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwContactAssignedToDataSet, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwContactAssignedToDataSet, ByVal intCompanyID As Integer) As Integer

    Property Filter As String

End Interface
