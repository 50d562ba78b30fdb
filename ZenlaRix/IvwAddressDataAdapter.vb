' Declares filling a vwAddressDataSet whole or by page, with System.Data.DataSet overloads and
' variants keyed by an Integer company ID. GetRecordCount takes that same ID.
Option Strict On
Option Explicit On 

Public Interface IvwAddressDataAdapter

    Function FillPage(ByVal dataSet As vwAddressDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwAddressDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The only criterion is that ID; Nothing becomes 0 because Integer cannot be null.
    ''' </summary>
    Function GetRecordCount(ByVal intCompanyID As Integer) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwAddressDataSet, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwAddressDataSet, ByVal intCompanyID As Integer) As Integer

    Property Filter As String

End Interface
