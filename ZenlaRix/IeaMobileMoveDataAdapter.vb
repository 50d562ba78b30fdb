' Mobile move adapter contract with no foreign-key filters: Update, an unfiltered count, a paged
' fill and two Fill overloads. Lookup by Int64 ID goes through FillByeaMobileMoveID, whose name
' keeps the ea stem, so a search for FillByMobileMoveID will not find it.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileMoveDataSetTableAdapters

Public Interface IeaMobileMoveDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileMoveDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByeaMobileMoveID(ByVal dataSet As eaMobileMoveDataSet, ByVal eaMobileMoveID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileMoveDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileMoveDataSet, ByVal eaMobileMoveID As Int64) As Integer

   End Interface
