' Asset type adapter members: unfiltered count, paged fill, full fills and Update, plus two
' filters by company ID and by asset category ID in count, paged and full forms. There is also a
' Boolean lookup by asset type ID next to the Integer Fill with the same key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaAssetTypeDataSetTableAdapters

Public Interface IeaAssetTypeDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByCompanyID(ByVal companyID As Int64) As Integer
     Function FillPageByCompanyID(ByVal dataSet As eaAssetTypeDataSet, ByVal companyID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByCompanyID(ByVal dataSet As eaAssetTypeDataSet, ByVal companyID As Int64) As Integer

     Function GetRecordCountByAssetCategoryID(ByVal assetCategoryID As Int64) As Integer
     Function FillPageByAssetCategoryID(ByVal dataSet As eaAssetTypeDataSet, ByVal assetCategoryID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              ''' <summary>
              ''' Unlike the category adapter's FillByAssetCategoryID, this one returns Integer.
              ''' Option Strict treats Boolean to Integer as a narrowing conversion, so moving a
              ''' call between the two adapters fails to compile rather than silently changing
              ''' meaning.
              ''' </summary>
              Function FillByAssetCategoryID(ByVal dataSet As eaAssetTypeDataSet, ByVal assetCategoryID As Int64) As Integer


     Function FillByAssetTypeID(ByVal dataSet As eaAssetTypeDataSet, ByVal assetTypeID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaAssetTypeDataSet) As Integer

        Function Fill(ByVal dataSet As eaAssetTypeDataSet, ByVal assetTypeID As Int64) As Integer

   End Interface
