Option Strict On
Option Explicit On 

''' <summary>
''' Contract for users filtered by name, privilege description and active flag.
''' </summary>
Public Interface IvwUsersDataAdapter

    Function FillPage(ByVal dataSet As vwUsersDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As vwUsersDataSet) As Integer

    Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Pass the same values to the count and to FillPage, so that page totals match.
    ''' </summary>
    Function GetRecordCount(ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean) As Integer

    Function FillPage(ByVal dataSet As ZenlaRix.vwUsersDataSet, ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

    Function Fill(ByVal dataSet As ZenlaRix.vwUsersDataSet, ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean) As Integer

    Property Filter As String

End Interface
