' Transaction adapter contract: Update over any DataSet, an unfiltered count with paged and full
' fills, and five filters (contact, asset, transaction type, reason, user). Each filter is offered
' as a record count, a paged fill and a full fill on one Int64 key. There is also a Boolean lookup
' by transaction ID beside the Integer Fill with the same key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaTransactionDataSetTableAdapters

Public Interface IeaTransactionDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaTransactionDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     ''' <summary>
     ''' To page a filtered list, pass one contactID to both the count and the paged fill; with 23
     ''' records and maxRows of 10, (23 + 10 - 1) \ 10 gives 3 pages.
     ''' </summary>
     Function GetRecordCountByContactID(ByVal contactID As Int64) As Integer
     Function FillPageByContactID(ByVal dataSet As eaTransactionDataSet, ByVal contactID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByContactID(ByVal dataSet As eaTransactionDataSet, ByVal contactID As Int64) As Integer

     Function GetRecordCountByAssetID(ByVal assetID As Int64) As Integer
     Function FillPageByAssetID(ByVal dataSet As eaTransactionDataSet, ByVal assetID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAssetID(ByVal dataSet As eaTransactionDataSet, ByVal assetID As Int64) As Integer

     Function GetRecordCountByTransactionTypeID(ByVal transactionTypeID As Int64) As Integer
     Function FillPageByTransactionTypeID(ByVal dataSet As eaTransactionDataSet, ByVal transactionTypeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByTransactionTypeID(ByVal dataSet As eaTransactionDataSet, ByVal transactionTypeID As Int64) As Integer

     Function GetRecordCountByReasonID(ByVal reasonID As Int64) As Integer
     Function FillPageByReasonID(ByVal dataSet As eaTransactionDataSet, ByVal reasonID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByReasonID(ByVal dataSet As eaTransactionDataSet, ByVal reasonID As Int64) As Integer

     Function GetRecordCountByUserID(ByVal userID As Int64) As Integer
     Function FillPageByUserID(ByVal dataSet As eaTransactionDataSet, ByVal userID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByUserID(ByVal dataSet As eaTransactionDataSet, ByVal userID As Int64) As Integer


     ''' <summary>
     ''' FillByAssetID, FillByReasonID and FillByTransactionTypeID above return Integer here, but
     ''' their namesakes on the asset, reason and transaction types adapters return Boolean.
     ''' </summary>
     Function FillByTransactionID(ByVal dataSet As eaTransactionDataSet, ByVal transactionID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaTransactionDataSet) As Integer

        Function Fill(ByVal dataSet As eaTransactionDataSet, ByVal transactionID As Int64) As Integer

   End Interface
