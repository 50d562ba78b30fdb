Namespace Controls
    ''' <summary>
    ''' The grid of the xPostcodes list: it loads a new xPostcodesDataSet through the xPostcodes
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xPostcodesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xPostcodesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxPostcodes As ZenlaRix.xPostcodesDataAdapter = ZenlaRix.DataAdapterFactory.GetxPostcodesDataAdapter()
            Dim data As ZenlaRix.xPostcodesDataSet = CType(dataSet, ZenlaRix.xPostcodesDataSet)
            If maxRows < 0 Then
                adapterxPostcodes.Fill(data)
            Else
                adapterxPostcodes.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxPostcodes As ZenlaRix.xPostcodesDataAdapter = ZenlaRix.DataAdapterFactory.GetxPostcodesDataAdapter()
            Return adapterxPostcodes.GetRecordCount()
        End Function

    End Class
End Namespace
