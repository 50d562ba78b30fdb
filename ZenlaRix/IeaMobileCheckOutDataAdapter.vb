' Mobile check-out adapter members: Update, an unfiltered count with paged and full fills, and a
' contact filter in count, paged and full forms. There is also a Boolean lookup by check-out ID
' beside the Integer Fill with the same key.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileCheckOutDataSetTableAdapters

Public Interface IeaMobileCheckOutDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileCheckOutDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     ''' <summary>
     ''' The contact filter uses the same three member names and Int64 contactID as the contact
     ''' filters on the mobile maintenance and transaction adapters.
     ''' </summary>
     Function GetRecordCountByContactID(ByVal contactID As Int64) As Integer
     Function FillPageByContactID(ByVal dataSet As eaMobileCheckOutDataSet, ByVal contactID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              Function FillByContactID(ByVal dataSet As eaMobileCheckOutDataSet, ByVal contactID As Int64) As Integer


     Function FillByMobileCheckOutID(ByVal dataSet As eaMobileCheckOutDataSet, ByVal mobileCheckOutID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileCheckOutDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileCheckOutDataSet, ByVal mobileCheckOutID As Int64) As Integer

   End Interface
