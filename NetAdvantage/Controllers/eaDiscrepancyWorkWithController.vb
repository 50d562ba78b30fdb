' Drives the browse list for discrepancies. Fill loads the single record whose DiscrepancyID is
' given in the key dictionary.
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
    Public Class eaDiscrepancyWorkWithController
        Inherits WorkWithControllerBase(Of eaDiscrepancyWorkItem, eaDiscrepancyDataSet)

        Public KeysRow As eaDiscrepancyDataSet.eaDiscrepancyRow

        ''' <summary>
        ''' CLng converts the "DiscrepancyID" value, so a numeric string such as "15" loads record
        ''' 15.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaDiscrepancyDataAdapter().Fill(CType(dataSet, eaDiscrepancyDataSet), CLng(row("DiscrepancyID")))
        End Sub


    End Class
End Namespace
