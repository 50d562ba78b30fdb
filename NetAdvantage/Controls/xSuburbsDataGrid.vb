Namespace Controls
    ''' <summary>
    ''' The grid of the xSuburbs list: it loads a new xSuburbsDataSet through the xSuburbs adapter,
    ''' all its rows or a page of them.
    ''' </summary>
    Public Class xSuburbsDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xSuburbsDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxSuburbs As ZenlaRix.xSuburbsDataAdapter = ZenlaRix.DataAdapterFactory.GetxSuburbsDataAdapter()
            Dim data As ZenlaRix.xSuburbsDataSet = CType(dataSet, ZenlaRix.xSuburbsDataSet)
            If maxRows < 0 Then
                adapterxSuburbs.Fill(data)
            Else
                adapterxSuburbs.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxSuburbs As ZenlaRix.xSuburbsDataAdapter = ZenlaRix.DataAdapterFactory.GetxSuburbsDataAdapter()
            Return adapterxSuburbs.GetRecordCount()
        End Function

    End Class
End Namespace
