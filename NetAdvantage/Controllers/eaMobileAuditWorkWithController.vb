' Drives the browse list for mobile audit records. Fill loads one record by the MobileAuditID in
' the key dictionary.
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
    Public Class eaMobileAuditWorkWithController
        Inherits WorkWithControllerBase(Of eaMobileAuditWorkItem, eaMobileAuditDataSet)

        Public KeysRow As eaMobileAuditDataSet.eaMobileAuditRow

        ''' <summary>
        ''' CLng converts "MobileAuditID", so a numeric string such as "21" loads record 21.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaMobileAuditDataAdapter().Fill(CType(dataSet, eaMobileAuditDataSet), CLng(row("MobileAuditID")))
        End Sub


    End Class
End Namespace
