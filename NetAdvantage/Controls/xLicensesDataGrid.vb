Namespace Controls
    ''' <summary>
    ''' The grid of the xLicenses list: it loads a new xLicensesDataSet through the xLicenses
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xLicensesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xLicensesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxLicenses As ZenlaRix.xLicensesDataAdapter = ZenlaRix.DataAdapterFactory.GetxLicensesDataAdapter()
            Dim data As ZenlaRix.xLicensesDataSet = CType(dataSet, ZenlaRix.xLicensesDataSet)
            If maxRows < 0 Then
                adapterxLicenses.Fill(data)
            Else
                adapterxLicenses.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxLicenses As ZenlaRix.xLicensesDataAdapter = ZenlaRix.DataAdapterFactory.GetxLicensesDataAdapter()
            Return adapterxLicenses.GetRecordCount()
        End Function

    End Class
End Namespace
