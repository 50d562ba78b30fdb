' Declares how an sAssetTypeDataSet gets filled: all at once, by page through startRow and
' maxRows, or narrowed by supplier name, category description and type name. GetRecordCount takes
' the same three strings, which lets a paging caller pair a count with each page request.
Option Strict On
Option Explicit On 

Public Interface IsAssetTypeDataAdapter

    Function FillPage(ByVal dataSet As sAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sAssetTypeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' All three criteria are String and in the same order as in the filtered FillPage and Fill.
    ''' Swapping two of them still compiles, so named arguments are the safer call form.
    ''' </summary>
    Function GetRecordCount(ByVal strSupplierName As String, ByVal strCategoryDescription As String, _
        ByVal strTypeName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sAssetTypeDataSet, _
        ByVal strSupplierName As String, _
        ByVal strCategoryDescription As String, _
        ByVal strTypeName As String, _
        ByVal startRow As Integer, _
        ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sAssetTypeDataSet, _
    ByVal strSupplierName As String, _
    ByVal strCategoryDescription As String, _
    ByVal strTypeName As String) As Integer

    Property Filter As String

End Interface
