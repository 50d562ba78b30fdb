' Maintenance occurs adapter contract with no foreign-key filters: Update, an unfiltered count and
' paged fill, and Fill for a general or typed set. Its Int64 lookup has a Boolean form that shares
' its name with an Integer filter on the maintenance adapter.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMaintenanceOccursDataSetTableAdapters

Public Interface IeaMaintenanceOccursDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByMaintenanceOccursID(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal maintenanceOccursID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMaintenanceOccursDataSet) As Integer

        Function Fill(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal maintenanceOccursID As Int64) As Integer

   End Interface
