Namespace Controls
    ''' <summary>
    ''' The grid of the xStates list: it loads a new xStatesDataSet through the xStates adapter,
    ''' all its rows or a page of them.
    ''' </summary>
    Public Class xStatesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xStatesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxStates As ZenlaRix.xStatesDataAdapter = ZenlaRix.DataAdapterFactory.GetxStatesDataAdapter()
            Dim data As ZenlaRix.xStatesDataSet = CType(dataSet, ZenlaRix.xStatesDataSet)
            If maxRows < 0 Then
                adapterxStates.Fill(data)
            Else
                adapterxStates.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxStates As ZenlaRix.xStatesDataAdapter = ZenlaRix.DataAdapterFactory.GetxStatesDataAdapter()
            Return adapterxStates.GetRecordCount()
        End Function

    End Class
End Namespace
