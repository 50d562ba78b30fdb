' Condition adapter contract with no foreign-key filters: Update over any DataSet, an unfiltered
' count and paged fill, and two Fill overloads. Lookup by Int64 condition ID comes in a Boolean
' form and an Integer Fill form.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaConditionDataSetTableAdapters

Public Interface IeaConditionDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaConditionDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByConditionID(ByVal dataSet As eaConditionDataSet, ByVal conditionID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaConditionDataSet) As Integer

        Function Fill(ByVal dataSet As eaConditionDataSet, ByVal conditionID As Int64) As Integer

   End Interface
