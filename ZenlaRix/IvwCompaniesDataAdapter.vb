' Declares filling a vwCompaniesDataSet whole, by page, through System.Data.DataSet overloads, or
' by code, name, company type and two flags, active and show. GetRecordCount takes that same list,
' so totals match pages.
Option Strict On
Option Explicit On 

Public Interface IvwCompaniesDataAdapter

    Function FillPage(ByVal dataSet As vwCompaniesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCompaniesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The two flags are both Boolean and adjacent, as are the three strings, so transposed
    ''' arguments compile. Neither flag can ask for both of its values at once.
    ''' </summary>
    Function GetRecordCount(ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwCompaniesDataSet, ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwCompaniesDataSet, ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean) As Integer

    Property Filter As String

End Interface
