Option Strict On
Option Explicit On 

Public Interface IvwCompanyInfoContactsDataAdapter

    Function FillPage(ByVal dataSet As vwCompanyInfoContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwCompanyInfoContactsDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' The flag here is blnActive, not blnIsActive as in IvwCompaniesDataAdapter, and
    ''' named-argument calls must use this spelling.
    ''' </summary>
    Function GetRecordCount(ByVal intCompanyID As Integer, ByVal blnActive As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwCompanyInfoContactsDataSet, ByVal intCompanyID As Integer, ByVal blnActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwCompanyInfoContactsDataSet, ByVal intCompanyID As Integer, ByVal blnActive As Boolean) As Integer

    Property Filter As String

End Interface
