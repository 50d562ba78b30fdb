' Asset category adapter contract with no foreign-key filters: Update over any DataSet, an
' unfiltered count and paged fill, and Fill for a general or typed set. Lookup by Int64 category
' ID comes either as a Boolean FillByAssetCategoryID or as an Integer Fill.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaAssetCategoryDataSetTableAdapters

Public Interface IeaAssetCategoryDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaAssetCategoryDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByAssetCategoryID(ByVal dataSet As eaAssetCategoryDataSet, ByVal assetCategoryID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaAssetCategoryDataSet) As Integer

        Function Fill(ByVal dataSet As eaAssetCategoryDataSet, ByVal assetCategoryID As Int64) As Integer

   End Interface
