Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
    ''' List controller for contact attachment records. Fill loads one record by its key.
    ''' </summary>
    Public Class xContactAttachmentWorkWithController
        Inherits WorkWithControllerBase(Of xContactAttachmentWorkItem, ZenlaRix.xContactAttachmentDataSet)
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxContactAttachment As ZenlaRix.xContactAttachmentDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentDataAdapter
            ' The row must contain AttachmentID, so a missing key or DBNull throws.
            adapterxContactAttachment.Fill(CType(dataSet, ZenlaRix.xContactAttachmentDataSet), CType(row("AttachmentID"), Long))
        End Sub

    End Class
End Namespace
