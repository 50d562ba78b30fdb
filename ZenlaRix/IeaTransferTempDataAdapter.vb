' Transfer-temp adapter members with no foreign-key filters: Update over any DataSet, an
' unfiltered count and paged fill, and two Fill overloads. Lookup by Int64 ID goes through
' FillByeaTranferTempID, which shares its arguments with the two-argument Fill but returns
' Boolean.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaTransferTempDataSetTableAdapters

Public Interface IeaTransferTempDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaTransferTempDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByeaTranferTempID(ByVal dataSet As eaTransferTempDataSet, ByVal eaTranferTempID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaTransferTempDataSet) As Integer

        Function Fill(ByVal dataSet As eaTransferTempDataSet, ByVal eaTranferTempID As Int64) As Integer

   End Interface
