' Mobile audit adapter contract with no foreign-key filters: Update over any DataSet, an
' unfiltered count and paged fill, Fill for a general or typed set, and lookup by Int64 audit ID
' in a Boolean and an Integer form.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileAuditDataSetTableAdapters

Public Interface IeaMobileAuditDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileAuditDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByMobileAuditID(ByVal dataSet As eaMobileAuditDataSet, ByVal mobileAuditID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileAuditDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileAuditDataSet, ByVal mobileAuditID As Int64) As Integer

   End Interface
