Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Work-with list controller for eaAssetAttachment. Its commands open the current row's record in
''' the eaAssetAttachment form.
''' </summary>
Public Class eaAssetAttachmentWorkWithController
    Inherits WorkWithControllerBase(Of NetAdvantage.WorkItems.eaAssetAttachmentWorkItem, ZenlaRix.eaAssetAttachmentDataSet)

    ''' <summary>
    ''' Loads the record whose "AssetAttachmentID" row holds; the value must convert to Long.
    ''' </summary>
    Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
        ZenlaRix.DataAdapterFactory.GeteaAssetAttachmentDataAdapter.Fill(CType(dataSet, ZenlaRix.eaAssetAttachmentDataSet), CLng(row("AssetAttachmentID")))
    End Sub

End Class
End Namespace
