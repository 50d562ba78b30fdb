Namespace Controls
    ''' <summary>
    ''' The grid of the xConfigurations list: it loads a new xConfigurationsDataSet through the
    ''' xConfigurations adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xConfigurationsDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xConfigurationsDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxConfigurations As ZenlaRix.xConfigurationsDataAdapter = ZenlaRix.DataAdapterFactory.GetxConfigurationsDataAdapter()
            Dim data As ZenlaRix.xConfigurationsDataSet = CType(dataSet, ZenlaRix.xConfigurationsDataSet)
            If maxRows < 0 Then
                adapterxConfigurations.Fill(data)
            Else
                adapterxConfigurations.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxConfigurations As ZenlaRix.xConfigurationsDataAdapter = ZenlaRix.DataAdapterFactory.GetxConfigurationsDataAdapter()
            Return adapterxConfigurations.GetRecordCount()
        End Function

    End Class
End Namespace
