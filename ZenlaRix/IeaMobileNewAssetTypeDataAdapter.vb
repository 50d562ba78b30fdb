' Mobile new-asset-type adapter members: Update, an unfiltered count with paged and full fills,
' and an asset category filter in count, paged and full forms. There is also a Boolean lookup by
' new-asset-type ID beside the Integer Fill with the same key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileNewAssetTypeDataSetTableAdapters

Public Interface IeaMobileNewAssetTypeDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileNewAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     ''' <summary>
     ''' This filter group uses the same member names as the one on the asset type adapter and
     ''' returns Integer from FillByAssetCategoryID, unlike the Boolean member on the category
     ''' adapter.
     ''' </summary>
     Function GetRecordCountByAssetCategoryID(ByVal assetCategoryID As Int64) As Integer
     Function FillPageByAssetCategoryID(ByVal dataSet As eaMobileNewAssetTypeDataSet, ByVal assetCategoryID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAssetCategoryID(ByVal dataSet As eaMobileNewAssetTypeDataSet, ByVal assetCategoryID As Int64) As Integer


     Function FillByMobileNewAssetTypeID(ByVal dataSet As eaMobileNewAssetTypeDataSet, ByVal mobileNewAssetTypeID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileNewAssetTypeDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileNewAssetTypeDataSet, ByVal mobileNewAssetTypeID As Int64) As Integer

   End Interface
