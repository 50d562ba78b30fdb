Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the site list, which vwSiteDataAdapter fills by site name and active flag.
''' </summary>
Public Interface IvwSiteDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function Fill(ByVal dataSet As vwSiteDataSet, ByVal strSiteName As String, ByVal blnIsActive As Boolean) As Integer

    Function FillPage(ByVal dataSet As vwSiteDataSet, ByVal strSiteName As String, ByVal blnIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function GetRecordCount(ByVal strSiteName As String, ByVal blnIsActive As Boolean) As Integer

End Interface
