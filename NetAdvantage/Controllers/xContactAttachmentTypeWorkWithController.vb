Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
    ''' List controller for contact attachment type records. Fill loads one record by its key.
    ''' It opens the eaAssetAttachment, xContactAttachment lists of the current row.
    ''' </summary>
    Public Class xContactAttachmentTypeWorkWithController
        Inherits WorkWithControllerBase(Of xContactAttachmentTypeWorkItem, ZenlaRix.xContactAttachmentTypeDataSet)
        Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of String, Object))
            Dim adapterxContactAttachmentType As ZenlaRix.xContactAttachmentTypeDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentTypeDataAdapter
            ' The row must contain AttachmentTypeID, so a missing key or DBNull throws.
            adapterxContactAttachmentType.Fill(CType(dataSet, ZenlaRix.xContactAttachmentTypeDataSet), CType(row("AttachmentTypeID"), Long))
        End Sub

#Region " Handling command eaAssetAttachment "

        ''' <summary>
        ''' Handles "eaAssetAttachment": the eaAssetAttachment list of the current row, reused under its fixed
        ''' name and shown in the workspace "main".
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("eaAssetAttachment")> _
        Public Sub ShoweaAssetAttachment(ByVal sender As Object, ByVal e As EventArgs)
            If Not Nothing Is Me.CurrentRow Then
                Dim workWithItem As eaAssetAttachmentWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of eaAssetAttachmentWorkWithWorkItem)("ZenlaRix.eaAssetAttachmentFillByAttachmentTypeID")
                If workWithItem Is Nothing Then
                    workWithItem = Me.WorkItem.Parent.Items.AddNew(Of eaAssetAttachmentWorkWithWorkItem)("ZenlaRix.eaAssetAttachmentFillByAttachmentTypeID")
                End If
                workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAttachmentTypeID", Me.CurrentRow)
            End If
        End Sub
#End Region

#Region " Handling command xContactAttachment "

        ''' <summary>
        ''' Handles "xContactAttachment": the xContactAttachment list of the current row, reused under its fixed
        ''' name and shown in the workspace "main".
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("xContactAttachment")> _
        Public Sub ShowxContactAttachment(ByVal sender As Object, ByVal e As EventArgs)
            If Not Nothing Is Me.CurrentRow Then
                Dim workWithItem As xContactAttachmentWorkWithWorkItem = Me.WorkItem.Parent.Items.Get(Of xContactAttachmentWorkWithWorkItem)("ZenlaRix.xContactAttachmentFillByAttachmentTypeID")
                If workWithItem Is Nothing Then
                    workWithItem = Me.WorkItem.Parent.Items.AddNew(Of xContactAttachmentWorkWithWorkItem)("ZenlaRix.xContactAttachmentFillByAttachmentTypeID")
                End If
                workWithItem.Show(Me.WorkItem.Workspaces("main"), "FillByAttachmentTypeID", Me.CurrentRow)
            End If
        End Sub
#End Region

    End Class
End Namespace
