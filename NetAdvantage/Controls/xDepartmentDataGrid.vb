Namespace Controls
    ''' <summary>
    ''' The grid of the xDepartment list: it loads a new xDepartmentDataSet through the xDepartment
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xDepartmentDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xDepartmentDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxDepartment As ZenlaRix.xDepartmentDataAdapter = ZenlaRix.DataAdapterFactory.GetxDepartmentDataAdapter()
            Dim data As ZenlaRix.xDepartmentDataSet = CType(dataSet, ZenlaRix.xDepartmentDataSet)
            If maxRows < 0 Then
                adapterxDepartment.Fill(data)
            Else
                adapterxDepartment.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxDepartment As ZenlaRix.xDepartmentDataAdapter = ZenlaRix.DataAdapterFactory.GetxDepartmentDataAdapter()
            Return adapterxDepartment.GetRecordCount()
        End Function

    End Class
End Namespace
