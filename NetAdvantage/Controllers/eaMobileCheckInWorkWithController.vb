' Drives the browse list for mobile check-in records. Fill loads one record by the MobileCheckInID
' in the key dictionary.
Option Strict Off
Option Explicit On

Imports Deklarit.Practices.CompositeUI.Controllers
Imports System.Data
Imports ZenlaRix
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports DeKlarit.Win.Helper
Imports NetAdvantage.WorkItems


Namespace Controllers
    Public Class eaMobileCheckInWorkWithController
        Inherits WorkWithControllerBase(Of eaMobileCheckInWorkItem, eaMobileCheckInDataSet)

        Public KeysRow As eaMobileCheckInDataSet.eaMobileCheckInRow

        ''' <summary>
        ''' CLng converts "MobileCheckInID", so both an Integer and a numeric string such as "4"
        ''' load the matching record.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaMobileCheckInDataAdapter().Fill(CType(dataSet, eaMobileCheckInDataSet), CLng(row("MobileCheckInID")))
        End Sub


    End Class
End Namespace
