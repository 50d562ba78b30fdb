' Declares what an adapter for sAssetDataSet must provide. It can fill the set whole or one page
' at a time, with matching overloads that take a plain System.Data.DataSet. Filtered Fill and
' FillPage members take seven string criteria and a disposed flag, and GetRecordCount takes
' exactly those criteria, so a caller can count matches and then page through them with the same
' arguments. Option Strict and Option Explicit apply to this file only.
Option Strict On
Option Explicit On 

Public Interface IsAssetDataAdapter

    Function FillPage(ByVal dataSet As sAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sAssetDataSet) As Integer

    ''' <summary>
    ''' Overloads are chosen at compile time, so a variable declared as System.Data.DataSet binds
    ''' here even when it holds a typed set.
    ''' </summary>
    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Seven of the eight parameters are String, so arguments in the wrong order still compile
    ''' under Option Strict; named arguments guard against that. The Boolean cannot carry a third
    ''' state, and Nothing passed here becomes False.
    ''' </summary>
    Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sAssetDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sAssetDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

    ''' <summary>
    ''' Declared without ReadOnly or WriteOnly, so an implementer must supply both Get and Set.
    ''' </summary>
    Property Filter As String

End Interface
