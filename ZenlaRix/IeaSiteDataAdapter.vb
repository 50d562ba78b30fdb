' Site adapter members with no foreign-key filters: Update, an unfiltered count, a paged fill, two
' Fill overloads and lookup by Int64 site ID. FillBySiteID returns Boolean here, while the
' location and new-locations adapters use the same name for Integer filters.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaSiteDataSetTableAdapters

Public Interface IeaSiteDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaSiteDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillBySiteID(ByVal dataSet As eaSiteDataSet, ByVal siteID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaSiteDataSet) As Integer

        Function Fill(ByVal dataSet As eaSiteDataSet, ByVal siteID As Int64) As Integer

   End Interface
