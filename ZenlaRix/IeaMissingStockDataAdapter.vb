' Missing-stock adapter members: Update over any DataSet, an unfiltered count with paged and full
' fills, and a filter by asset ID in count, paged and full forms. There is also a Boolean lookup
' by missing-stock ID beside the Integer Fill with the same key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMissingStockDataSetTableAdapters

Public Interface IeaMissingStockDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMissingStockDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     ''' <summary>
     ''' Int64 asset IDs accept Integer arguments by widening, but under Option Strict a value read
     ''' from a DataRow as Object needs CLng or CType before it can be passed.
     ''' </summary>
     Function GetRecordCountByAssetID(ByVal assetID As Int64) As Integer
     Function FillPageByAssetID(ByVal dataSet As eaMissingStockDataSet, ByVal assetID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAssetID(ByVal dataSet As eaMissingStockDataSet, ByVal assetID As Int64) As Integer


     Function FillByMissingStockID(ByVal dataSet As eaMissingStockDataSet, ByVal missingStockID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMissingStockDataSet) As Integer

        Function Fill(ByVal dataSet As eaMissingStockDataSet, ByVal missingStockID As Int64) As Integer

   End Interface
