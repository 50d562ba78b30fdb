' Reason adapter contract with no foreign-key filters: Update over any DataSet, an unfiltered
' count and paged fill, two Fill overloads and lookup by Int64 reason ID. FillByReasonID returns
' Boolean here but Integer on the filters of that name on the mobile dispose and transaction
' adapters.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaReasonDataSetTableAdapters

Public Interface IeaReasonDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaReasonDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByReasonID(ByVal dataSet As eaReasonDataSet, ByVal reasonID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaReasonDataSet) As Integer

        Function Fill(ByVal dataSet As eaReasonDataSet, ByVal reasonID As Int64) As Integer

   End Interface
