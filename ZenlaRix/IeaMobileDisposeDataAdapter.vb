' Mobile dispose adapter contract: Update, an unfiltered count with paged and full fills, and a
' reason filter in count, paged and full forms. There is also a Boolean lookup by dispose ID
' beside the Integer Fill keyed the same way.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileDisposeDataSetTableAdapters

Public Interface IeaMobileDisposeDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileDisposeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCountByReasonID(ByVal reasonID As Int64) As Integer
     Function FillPageByReasonID(ByVal dataSet As eaMobileDisposeDataSet, ByVal reasonID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
              ''' <summary>
              ''' Returns Integer, whereas FillByReasonID on the reason adapter returns Boolean, so
              ''' under Option Strict their results cannot share a variable type without conversion.
              ''' </summary>
              Function FillByReasonID(ByVal dataSet As eaMobileDisposeDataSet, ByVal reasonID As Int64) As Integer


     Function FillByMobileDisposeID(ByVal dataSet As eaMobileDisposeDataSet, ByVal mobileDisposeID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileDisposeDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileDisposeDataSet, ByVal mobileDisposeID As Int64) As Integer

   End Interface
