' Declares filling a vwCompanyTypesDataSet whole or by page, with System.Data.DataSet overloads
' and versions narrowed by a company type string and a show flag. GetRecordCount repeats that
' pair.
Option Strict On
Option Explicit On 

Public Interface IvwCompanyTypesDataAdapter

    Function FillPage(ByVal dataSet As vwCompanyTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCompanyTypesDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' blnShow is a plain Boolean; passing Nothing yields False.
    ''' </summary>
    Function GetRecordCount(ByVal strCompanyType As String, ByVal blnShow As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwCompanyTypesDataSet, ByVal strCompanyType As String, ByVal blnShow As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwCompanyTypesDataSet, ByVal strCompanyType As String, ByVal blnShow As Boolean) As Integer

    Property Filter As String

End Interface
