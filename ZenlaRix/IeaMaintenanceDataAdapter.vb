' Maintenance adapter contract: Update over any DataSet, an unfiltered count with paged and full
' fills, and one filter by maintenance occurs ID in count, paged and full forms. There is also a
' Boolean lookup by maintenance ID beside the Integer Fill with that key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMaintenanceDataSetTableAdapters

Public Interface IeaMaintenanceDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMaintenanceDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByMaintenanceOccursID(ByVal maintenanceOccursID As Int64) As Integer
     Function FillPageByMaintenanceOccursID(ByVal dataSet As eaMaintenanceDataSet, ByVal maintenanceOccursID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByMaintenanceOccursID(ByVal dataSet As eaMaintenanceDataSet, ByVal maintenanceOccursID As Int64) As Integer


     ''' <summary>
     ''' The asset adapter's FillByMaintenanceID is a filter returning Integer, whereas this one
     ''' returns Boolean.
     ''' </summary>
     Function FillByMaintenanceID(ByVal dataSet As eaMaintenanceDataSet, ByVal maintenanceID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMaintenanceDataSet) As Integer

        Function Fill(ByVal dataSet As eaMaintenanceDataSet, ByVal maintenanceID As Int64) As Integer

   End Interface
