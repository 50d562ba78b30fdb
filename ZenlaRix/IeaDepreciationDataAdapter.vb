' Depreciation adapter contract: Update over any DataSet, an unfiltered count with paged and full
' fills, and filters by asset ID and by depreciation class ID, each in count, paged and full
' forms. There is also a Boolean lookup by depreciation ID beside the Integer Fill with that key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaDepreciationDataSetTableAdapters

Public Interface IeaDepreciationDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaDepreciationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByAssetID(ByVal assetID As Int64) As Integer
     Function FillPageByAssetID(ByVal dataSet As eaDepreciationDataSet, ByVal assetID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAssetID(ByVal dataSet As eaDepreciationDataSet, ByVal assetID As Int64) As Integer

     ''' <summary>
     ''' Passing one depreciationClassID to this count and to the paged fill below lets the total
     ''' size a pager; for example, 7 records at maxRows 5 gives (7 + 5 - 1) \ 5 = 2 pages.
     ''' </summary>
     Function GetRecordCountByDepreciationClassID(ByVal depreciationClassID As Int64) As Integer
     Function FillPageByDepreciationClassID(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationClassID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
     Function FillByDepreciationClassID(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationClassID As Int64) As Integer


     Function FillByDepreciationID(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaDepreciationDataSet) As Integer

        Function Fill(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationID As Int64) As Integer

   End Interface
