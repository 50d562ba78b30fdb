' Transaction types adapter contract with no foreign-key filters: Update, an unfiltered count, a
' paged fill, Fill for a general or typed set, and lookup by Int64 ID. FillByTransactionTypeID
' returns Boolean here, unlike the Integer filter of that name on the transaction adapter.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaTransactionTypesDataSetTableAdapters

Public Interface IeaTransactionTypesDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaTransactionTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByTransactionTypeID(ByVal dataSet As eaTransactionTypesDataSet, ByVal transactionTypeID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaTransactionTypesDataSet) As Integer

        Function Fill(ByVal dataSet As eaTransactionTypesDataSet, ByVal transactionTypeID As Int64) As Integer

   End Interface
