' Drives the browse list for missing-stock records. Fill loads a single record by MissingStockID.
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
    Public Class eaMissingStockWorkWithController
        Inherits WorkWithControllerBase(Of eaMissingStockWorkItem, eaMissingStockDataSet)

        Public KeysRow As eaMissingStockDataSet.eaMissingStockRow

        ''' <summary>
        ''' CLng converts "MissingStockID", so a String "8" or Integer 8 both load record 8.
        ''' </summary>
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            DataAdapterFactory.GeteaMissingStockDataAdapter().Fill(CType(dataSet, eaMissingStockDataSet), CLng(row("MissingStockID")))
        End Sub


    End Class
End Namespace
