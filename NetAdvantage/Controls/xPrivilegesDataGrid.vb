Namespace Controls
    ''' <summary>
    ''' The grid of the xPrivileges list: it loads a new xPrivilegesDataSet through the xPrivileges
    ''' adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xPrivilegesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xPrivilegesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxPrivileges As ZenlaRix.xPrivilegesDataAdapter = ZenlaRix.DataAdapterFactory.GetxPrivilegesDataAdapter()
            Dim data As ZenlaRix.xPrivilegesDataSet = CType(dataSet, ZenlaRix.xPrivilegesDataSet)
            If maxRows < 0 Then
                adapterxPrivileges.Fill(data)
            Else
                adapterxPrivileges.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxPrivileges As ZenlaRix.xPrivilegesDataAdapter = ZenlaRix.DataAdapterFactory.GetxPrivilegesDataAdapter()
            Return adapterxPrivileges.GetRecordCount()
        End Function

    End Class
End Namespace
