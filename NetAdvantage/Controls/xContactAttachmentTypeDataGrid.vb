Namespace Controls
    ''' <summary>
    ''' The grid of the xContactAttachmentType list: it loads a new xContactAttachmentTypeDataSet
    ''' through the xContactAttachmentType adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xContactAttachmentTypeDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xContactAttachmentTypeDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxContactAttachmentType As ZenlaRix.xContactAttachmentTypeDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentTypeDataAdapter()
            Dim data As ZenlaRix.xContactAttachmentTypeDataSet = CType(dataSet, ZenlaRix.xContactAttachmentTypeDataSet)
            If maxRows < 0 Then
                adapterxContactAttachmentType.Fill(data)
            Else
                adapterxContactAttachmentType.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxContactAttachmentType As ZenlaRix.xContactAttachmentTypeDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentTypeDataAdapter()
            Return adapterxContactAttachmentType.GetRecordCount()
        End Function

    End Class
End Namespace
