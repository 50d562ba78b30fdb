' Declares filling a vwAssetDataSet whole or by page, with System.Data.DataSet overloads and
' variants that take an asset number string and a disposed flag. GetRecordCount takes the same two
' criteria.
Option Strict On
Option Explicit On 

Public Interface IvwAssetDataAdapter

    Function FillPage(ByVal dataSet As vwAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAssetDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' There are only two criteria here, against eight in IsAssetDataAdapter, so calls cannot be
    ''' moved between the two unchanged.
    ''' </summary>
    Function GetRecordCount(ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAssetDataSet, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAssetDataSet, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    Property Filter As String

End Interface
