' Declares filling an sNonEmployeeDataSet whole, by page, through System.Data.DataSet overloads,
' or for one company by Integer ID. GetRecordCount takes that same ID.
Option Strict On
Option Explicit On 

Public Interface IsNonEmployeeDataAdapter

    Function FillPage(ByVal dataSet As sNonEmployeeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As sNonEmployeeDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' intCompanyId is a value type, so Nothing passed here arrives as 0.
    ''' </summary>
    Function GetRecordCount(ByVal intCompanyId As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.sNonEmployeeDataSet, _
        ByVal intCompanyId As Integer, _
        ByVal startRow As Integer, _
        ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.sNonEmployeeDataSet, _
    ByVal intCompanyId As Integer) As Integer

    Property Filter As String

End Interface
