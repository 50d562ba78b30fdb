' Discrepancy status adapter contract with no foreign-key filters: Update over any DataSet, an
' unfiltered count and paged fill, and Fill for a general or typed set. Lookup by Int64 status ID
' returns Boolean from FillByDiscrepancyStatusID and Integer from the two-argument Fill.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaDiscrepancyStatusDataSetTableAdapters

Public Interface IeaDiscrepancyStatusDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByDiscrepancyStatusID(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal discrepancyStatusID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaDiscrepancyStatusDataSet) As Integer

        Function Fill(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal discrepancyStatusID As Int64) As Integer

   End Interface
