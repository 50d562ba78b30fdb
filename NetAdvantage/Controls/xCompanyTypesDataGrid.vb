Namespace Controls
    ''' <summary>
    ''' The grid of the xCompanyTypes list: it loads a new xCompanyTypesDataSet through the
    ''' xCompanyTypes adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xCompanyTypesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xCompanyTypesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxCompanyTypes As ZenlaRix.xCompanyTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompanyTypesDataAdapter()
            Dim data As ZenlaRix.xCompanyTypesDataSet = CType(dataSet, ZenlaRix.xCompanyTypesDataSet)
            If maxRows < 0 Then
                adapterxCompanyTypes.Fill(data)
            Else
                adapterxCompanyTypes.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxCompanyTypes As ZenlaRix.xCompanyTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompanyTypesDataAdapter()
            Return adapterxCompanyTypes.GetRecordCount()
        End Function

    End Class
End Namespace
