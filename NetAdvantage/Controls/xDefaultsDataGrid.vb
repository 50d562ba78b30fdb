Namespace Controls
    ''' <summary>
    ''' The grid of the xDefaults list: it loads a new xDefaultsDataSet through the xDefaults
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xDefaultsDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xDefaultsDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxDefaults As ZenlaRix.xDefaultsDataAdapter = ZenlaRix.DataAdapterFactory.GetxDefaultsDataAdapter()
            Dim data As ZenlaRix.xDefaultsDataSet = CType(dataSet, ZenlaRix.xDefaultsDataSet)
            If maxRows < 0 Then
                adapterxDefaults.Fill(data)
            Else
                adapterxDefaults.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxDefaults As ZenlaRix.xDefaultsDataAdapter = ZenlaRix.DataAdapterFactory.GetxDefaultsDataAdapter()
            Return adapterxDefaults.GetRecordCount()
        End Function

    End Class
End Namespace
