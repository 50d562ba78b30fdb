' Depreciation class adapter members: unfiltered count, paged fill, full fills and Update over any
' DataSet, plus one filter by depreciation class method ID in count, paged and full forms. There
' is also a Boolean lookup by depreciation class ID beside the Integer Fill keyed the same way.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaDepreciationClassDataSetTableAdapters

Public Interface IeaDepreciationClassDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaDepreciationClassDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByDepreciationClassMethodID(ByVal depreciationClassMethodID As Int64) As Integer
     Function FillPageByDepreciationClassMethodID(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassMethodID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByDepreciationClassMethodID(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassMethodID As Int64) As Integer


     ''' <summary>
     ''' The depreciation adapter has a member of this name that filters and returns Integer, so
     ''' code moved between the two adapters must change how it reads the result.
     ''' </summary>
     Function FillByDepreciationClassID(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaDepreciationClassDataSet) As Integer

        Function Fill(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassID As Int64) As Integer

   End Interface
