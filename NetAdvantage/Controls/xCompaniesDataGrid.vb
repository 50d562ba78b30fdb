Namespace Controls
    ''' <summary>
    ''' The grid of the xCompanies list: it loads a new xCompaniesDataSet through the xCompanies
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xCompaniesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xCompaniesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxCompanies As ZenlaRix.xCompaniesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompaniesDataAdapter()
            Dim data As ZenlaRix.xCompaniesDataSet = CType(dataSet, ZenlaRix.xCompaniesDataSet)
            If maxRows < 0 Then
                adapterxCompanies.Fill(data)
            Else
                adapterxCompanies.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxCompanies As ZenlaRix.xCompaniesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompaniesDataAdapter()
            Return adapterxCompanies.GetRecordCount()
        End Function

    End Class
End Namespace
