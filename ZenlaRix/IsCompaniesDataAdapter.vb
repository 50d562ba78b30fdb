' Declares filling an sCompaniesDataSet whole, by page, through System.Data.DataSet overloads, or
' narrowed by a code and a name. GetRecordCount takes the same pair, for paging totals.
Option Strict On
Option Explicit On 

Public Interface IsCompaniesDataAdapter

    Function FillPage(ByVal dataSet As sCompaniesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sCompaniesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Code comes before name here and in the filtered Fill and FillPage; both are String, so
    ''' reversed arguments compile.
    ''' </summary>
    Function GetRecordCount(ByVal strCode As String, ByVal strName As String) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sCompaniesDataSet, ByVal strCode As String, ByVal strName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sCompaniesDataSet, ByVal strCode As String, ByVal strName As String) As Integer

    Property Filter As String

End Interface
