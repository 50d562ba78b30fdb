Namespace Controls
    ''' <summary>
    ''' The grid of the xStatus list: it loads a new xStatusDataSet through the xStatus adapter,
    ''' all its rows or a page of them.
    ''' </summary>
    Public Class xStatusDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xStatusDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxStatus As ZenlaRix.xStatusDataAdapter = ZenlaRix.DataAdapterFactory.GetxStatusDataAdapter()
            Dim data As ZenlaRix.xStatusDataSet = CType(dataSet, ZenlaRix.xStatusDataSet)
            If maxRows < 0 Then
                adapterxStatus.Fill(data)
            Else
                adapterxStatus.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxStatus As ZenlaRix.xStatusDataAdapter = ZenlaRix.DataAdapterFactory.GetxStatusDataAdapter()
            Return adapterxStatus.GetRecordCount()
        End Function

    End Class
End Namespace
