Namespace Controls
    ''' <summary>
    ''' The grid of the xCountries list: it loads a new xCountriesDataSet through the xCountries
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xCountriesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xCountriesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxCountries As ZenlaRix.xCountriesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCountriesDataAdapter()
            Dim data As ZenlaRix.xCountriesDataSet = CType(dataSet, ZenlaRix.xCountriesDataSet)
            If maxRows < 0 Then
                adapterxCountries.Fill(data)
            Else
                adapterxCountries.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxCountries As ZenlaRix.xCountriesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCountriesDataAdapter()
            Return adapterxCountries.GetRecordCount()
        End Function

    End Class
End Namespace
