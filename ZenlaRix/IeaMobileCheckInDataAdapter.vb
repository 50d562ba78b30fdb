' Mobile check-in adapter contract with no foreign-key filters. Its two one-argument Fill
' overloads differ only by parameter type, so a variable declared as eaMobileCheckInDataSet binds
' to the typed overload and a variable declared as DataSet binds to the general one.
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports ZenlaRix.ZenlaRixConfiguration
Imports ZenlaRix.eaMobileCheckInDataSetTableAdapters

Public Interface IeaMobileCheckInDataAdapter

     Function Update(ByVal dataSet As System.Data.DataSet) As Integer

     Function GetRecordCount() As Integer

     Function FillPage(ByVal dataSet As eaMobileCheckInDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

     Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

             Function FillByMobileCheckInID(ByVal dataSet As eaMobileCheckInDataSet, ByVal mobileCheckInID As Int64) As Boolean

          Function Fill(ByVal dataSet As eaMobileCheckInDataSet) As Integer

        Function Fill(ByVal dataSet As eaMobileCheckInDataSet, ByVal mobileCheckInID As Int64) As Integer

   End Interface
