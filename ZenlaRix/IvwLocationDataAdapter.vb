' Declares filling a vwLocationDataSet whole, by page, through System.Data.DataSet overloads, or
' by a site ID and location name. GetRecordCount takes the same pair.
Option Strict On
Option Explicit On 

Public Interface IvwLocationDataAdapter

    Function FillPage(ByVal dataSet As vwLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwLocationDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The Integer site ID comes before the name, and Nothing passed for it yields 0.
    ''' </summary>
    Function GetRecordCount(ByVal intSiteID As Integer, ByVal strLocationName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwLocationDataSet, ByVal intSiteID As Integer, ByVal strLocationName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwLocationDataSet, ByVal intSiteID As Integer, ByVal strLocationName As String) As Integer

    ''' <summary>
    ''' Both Get and Set must be implemented, since the property is neither ReadOnly nor WriteOnly.
    ''' </summary>
    Property Filter As String

End Interface
