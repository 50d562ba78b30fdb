' Mobile new-locations adapter contract: Update, an unfiltered count with paged and full fills,
' and a site filter in count, paged and full forms. There is also a Boolean lookup by new-location
' ID beside the Integer Fill keyed the same way.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileNewLocationsDataSetTableAdapters

Public Interface IeaMobileNewLocationsDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountBySiteID(ByVal siteID As Int64) As Integer
     Function FillPageBySiteID(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal siteID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillBySiteID(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal siteID As Int64) As Integer


     ''' <summary>
     ''' The key parameter is named mobileNewLocationID in the singular while the interface and data
     ''' set names are plural, so named arguments must use the singular spelling.
     ''' </summary>
     Function FillByMobileNewLocationID(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal mobileNewLocationID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileNewLocationsDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal mobileNewLocationID As Int64) As Integer

   End Interface
