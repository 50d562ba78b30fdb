' Mobile maintenance adapter members: Update over any DataSet, an unfiltered count with paged and
' full fills, and filters by contact ID and by condition ID, each in count, paged and full forms.
' There is also a Boolean lookup by mobile maintenance ID beside the Integer Fill with that key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileMaintenanceDataSetTableAdapters

Public Interface IeaMobileMaintenanceDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByContactID(ByVal contactID As Int64) As Integer
     Function FillPageByContactID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal contactID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByContactID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal contactID As Int64) As Integer

     ''' <summary>
     ''' FillByConditionID below returns Integer here but Boolean on the condition adapter. The
     ''' count and the paged fill take the same conditionID so the count can size the pages; for
     ''' example, 12 rows at maxRows 5 gives (12 + 5 - 1) \ 5 = 3.
     ''' </summary>
     Function GetRecordCountByConditionID(ByVal conditionID As Int64) As Integer
     Function FillPageByConditionID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal conditionID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByConditionID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal conditionID As Int64) As Integer


     Function FillByMobileMaintenanceID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal mobileMaintenanceID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileMaintenanceDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal mobileMaintenanceID As Int64) As Integer

   End Interface
