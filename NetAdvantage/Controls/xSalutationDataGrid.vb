Namespace Controls
    ''' <summary>
    ''' The grid of the xSalutation list: it loads a new xSalutationDataSet through the xSalutation
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xSalutationDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xSalutationDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxSalutation As ZenlaRix.xSalutationDataAdapter = ZenlaRix.DataAdapterFactory.GetxSalutationDataAdapter()
            Dim data As ZenlaRix.xSalutationDataSet = CType(dataSet, ZenlaRix.xSalutationDataSet)
            If maxRows < 0 Then
                adapterxSalutation.Fill(data)
            Else
                adapterxSalutation.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxSalutation As ZenlaRix.xSalutationDataAdapter = ZenlaRix.DataAdapterFactory.GetxSalutationDataAdapter()
            Return adapterxSalutation.GetRecordCount()
        End Function

    End Class
End Namespace
