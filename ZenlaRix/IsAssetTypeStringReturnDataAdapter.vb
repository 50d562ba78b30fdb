' Declares filling an sAssetTypeStringReturnDataSet whole or in pages, with plain
' System.Data.DataSet overloads. A further variant is keyed by a single Integer asset type ID, and
' GetRecordCount takes that same ID.
Option Strict On
Option Explicit On 

Public Interface IsAssetTypeStringReturnDataAdapter

    Function FillPage(ByVal dataSet As sAssetTypeStringReturnDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sAssetTypeStringReturnDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Passing Nothing for the ID gives 0, since Integer is a value type; the declaration sets no
    ''' range on it.
    ''' </summary>
    Function GetRecordCount(ByVal intAssetTypeID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sAssetTypeStringReturnDataSet, _
        ByVal intAssetTypeID As Integer, _
        ByVal startRow As Integer, _
        ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sAssetTypeStringReturnDataSet, _
    ByVal intAssetTypeID As Integer) As Integer

    Property Filter As String

End Interface
