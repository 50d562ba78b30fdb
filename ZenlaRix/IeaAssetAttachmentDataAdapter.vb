' Data-access contract for asset attachment rows: an Update over any DataSet, an unfiltered record
' count with paged and full fills, and the same count, page and fill trio filtered by asset ID and
' by attachment type ID. It also has a lookup by attachment ID in two forms. IDs are Int64, while
' paging arguments and counts are Integer.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaAssetAttachmentDataSetTableAdapters

Public Interface IeaAssetAttachmentDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaAssetAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByAssetID(ByVal assetID As Int64) As Integer
     Function FillPageByAssetID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAssetID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetID As Int64) As Integer

     Function GetRecordCountByAttachmentTypeID(ByVal attachmentTypeID As Int64) As Integer
     Function FillPageByAttachmentTypeID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal attachmentTypeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByAttachmentTypeID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal attachmentTypeID As Int64) As Integer


     ''' <summary>
     ''' Takes the same arguments as the two-parameter Fill overload below; VB cannot overload on
     ''' return type alone, which is why the Boolean form carries its own name.
     ''' </summary>
     Function FillByAssetAttachmentID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetAttachmentID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaAssetAttachmentDataSet) As Integer

        Function Fill(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetAttachmentID As Int64) As Integer

   End Interface
