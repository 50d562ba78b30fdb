' Mobile new-asset adapter contract with no foreign-key filters: Update over any DataSet, an
' unfiltered count and a paged fill with Integer startRow and maxRows, and Fill for a general or
' typed set. Lookup by Int64 ID comes in Boolean and Integer forms.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileNewAssetDataSetTableAdapters

Public Interface IeaMobileNewAssetDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileNewAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByMobileNewAssetID(ByVal dataSet As eaMobileNewAssetDataSet, ByVal mobileNewAssetID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileNewAssetDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileNewAssetDataSet, ByVal mobileNewAssetID As Int64) As Integer

   End Interface
