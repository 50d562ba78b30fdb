' Location adapter members: Update, an unfiltered count with paged and full fills, and a site
' filter in count, paged and full forms. There is also a Boolean lookup by location ID next to the
' Integer Fill keyed the same way.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaLocationDataSetTableAdapters

Public Interface IeaLocationDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountBySiteID(ByVal siteID As Int64) As Integer
     Function FillPageBySiteID(ByVal dataSet As eaLocationDataSet, ByVal siteID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              ''' <summary>
              ''' Here FillBySiteID is a filter returning Integer, whereas the site adapter's
              ''' FillBySiteID returns Boolean.
              ''' </summary>
              Function FillBySiteID(ByVal dataSet As eaLocationDataSet, ByVal siteID As Int64) As Integer


     ''' <summary>
     ''' Returns Boolean, unlike FillByLocationID on the asset and discrepancy adapters, which
     ''' return Integer.
     ''' </summary>
     Function FillByLocationID(ByVal dataSet As eaLocationDataSet, ByVal locationID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaLocationDataSet) As Integer

        Function Fill(ByVal dataSet As eaLocationDataSet, ByVal locationID As Int64) As Integer

   End Interface
