' Declares filling a vwAssetCategoryDataSet whole, by page, through System.Data.DataSet overloads,
' or narrowed by a category description and an active flag. GetRecordCount takes that same pair.
Option Strict On
Option Explicit On 

Public Interface IvwAssetCategoryDataAdapter

    Function FillPage(ByVal dataSet As vwAssetCategoryDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAssetCategoryDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' boolIsActive is a plain Boolean, so a caller can pass True or False but cannot ask for both;
    ''' Nothing becomes False.
    ''' </summary>
    Function GetRecordCount(ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAssetCategoryDataSet, ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAssetCategoryDataSet, ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean) As Integer

    Property Filter As String

End Interface
