' Defines the asset adapter's members. Alongside the unfiltered count, paged fill, full fills and
' Update over any DataSet, it offers five filter keys: location, department, condition,
' maintenance and asset type. Each key comes as a record count, a paged fill and a full fill on
' the same Int64 key, and there is also a Boolean lookup by asset ID.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaAssetDataSetTableAdapters

Public Interface IeaAssetDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     ''' <summary>
     ''' When paging a filtered list, pass the same locationID to the count and the paged fill so
     ''' the total describes the pages requested. For example, with a count of 45 and maxRows of 20,
     ''' (45 + 20 - 1) \ 20 gives 3 pages in VB integer division.
     ''' </summary>
     Function GetRecordCountByLocationID(ByVal locationID As Int64) As Integer
     Function FillPageByLocationID(ByVal dataSet As eaAssetDataSet, ByVal locationID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByLocationID(ByVal dataSet As eaAssetDataSet, ByVal locationID As Int64) As Integer

     Function GetRecordCountByDepartmentID(ByVal departmentID As Int64) As Integer
     Function FillPageByDepartmentID(ByVal dataSet As eaAssetDataSet, ByVal departmentID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByDepartmentID(ByVal dataSet As eaAssetDataSet, ByVal departmentID As Int64) As Integer

     Function GetRecordCountByConditionID(ByVal conditionID As Int64) As Integer
     Function FillPageByConditionID(ByVal dataSet As eaAssetDataSet, ByVal conditionID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByConditionID(ByVal dataSet As eaAssetDataSet, ByVal conditionID As Int64) As Integer

     Function GetRecordCountByMaintenanceID(ByVal maintenanceID As Int64) As Integer
     Function FillPageByMaintenanceID(ByVal dataSet As eaAssetDataSet, ByVal maintenanceID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByMaintenanceID(ByVal dataSet As eaAssetDataSet, ByVal maintenanceID As Int64) As Integer

     Function GetRecordCountByAssetTypeID(ByVal assetTypeID As Int64) As Integer
     Function FillPageByAssetTypeID(ByVal dataSet As eaAssetDataSet, ByVal assetTypeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAssetTypeID(ByVal dataSet As eaAssetDataSet, ByVal assetTypeID As Int64) As Integer


     ''' <summary>
     ''' Returns Boolean here, while FillByAssetID on the attachment, depreciation, missing-stock
     ''' and transaction adapters returns Integer.
     ''' </summary>
     Function FillByAssetID(ByVal dataSet As eaAssetDataSet, ByVal assetID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaAssetDataSet) As Integer

        Function Fill(ByVal dataSet As eaAssetDataSet, ByVal assetID As Int64) As Integer

   End Interface
