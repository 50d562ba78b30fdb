' Discrepancy adapter members: Update over any DataSet, an unfiltered count with paged and full
' fills, and filters by location ID and by discrepancy status ID in count, paged and full forms.
' There is also a Boolean lookup by discrepancy ID beside the Integer Fill with the same key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaDiscrepancyDataSetTableAdapters

Public Interface IeaDiscrepancyDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaDiscrepancyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByLocationID(ByVal locationID As Int64) As Integer
     Function FillPageByLocationID(ByVal dataSet As eaDiscrepancyDataSet, ByVal locationID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByLocationID(ByVal dataSet As eaDiscrepancyDataSet, ByVal locationID As Int64) As Integer

     ''' <summary>
     ''' FillByDiscrepancyStatusID in this group returns Integer, whereas the identically named
     ''' member on the discrepancy status adapter returns Boolean. Option Strict turns assigning
     ''' across those types into a compile error.
     ''' </summary>
     Function GetRecordCountByDiscrepancyStatusID(ByVal discrepancyStatusID As Int64) As Integer
     Function FillPageByDiscrepancyStatusID(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyStatusID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByDiscrepancyStatusID(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyStatusID As Int64) As Integer


     Function FillByDiscrepancyID(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaDiscrepancyDataSet) As Integer

        Function Fill(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyID As Int64) As Integer

   End Interface
