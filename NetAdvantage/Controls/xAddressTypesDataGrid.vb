Namespace Controls
    ''' <summary>
    ''' The grid of the xAddressTypes list: it loads a new xAddressTypesDataSet through the
    ''' xAddressTypes adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xAddressTypesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xAddressTypesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxAddressTypes As ZenlaRix.xAddressTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressTypesDataAdapter()
            Dim data As ZenlaRix.xAddressTypesDataSet = CType(dataSet, ZenlaRix.xAddressTypesDataSet)
            If maxRows < 0 Then
                adapterxAddressTypes.Fill(data)
            Else
                adapterxAddressTypes.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxAddressTypes As ZenlaRix.xAddressTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressTypesDataAdapter()
            Return adapterxAddressTypes.GetRecordCount()
        End Function

    End Class
End Namespace
