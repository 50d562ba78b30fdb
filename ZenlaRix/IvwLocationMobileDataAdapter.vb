Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the vwLocationMobile data provider: the locations scanned on the handheld, with the
''' name of their site.
''' </summary>
Public Interface IvwLocationMobileDataAdapter

    Function FillPage(ByVal dataSet As vwLocationMobileDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwLocationMobileDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    Function GetRecordCount() As Integer

    Property Filter As String

End Interface
