' Depreciation class method adapter contract with no foreign-key filters: Update, unfiltered
' count, paged fill, two Fill overloads and lookup by Int64 ID. Its
' FillByDepreciationClassMethodID returns Boolean, whereas the class adapter's filter of that name
' returns Integer.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaDepreciationClassMethodDataSetTableAdapters

Public Interface IeaDepreciationClassMethodDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByDepreciationClassMethodID(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal depreciationClassMethodID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaDepreciationClassMethodDataSet) As Integer

        Function Fill(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal depreciationClassMethodID As Int64) As Integer

   End Interface
