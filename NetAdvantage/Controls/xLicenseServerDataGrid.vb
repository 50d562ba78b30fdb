Namespace Controls
    ''' <summary>
    ''' The grid of the xLicenseServer list: it loads a new xLicenseServerDataSet through the
    ''' xLicenseServer adapter, all its rows or a page of them.
    ''' </summary>
    Public Class xLicenseServerDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xLicenseServerDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxLicenseServer As ZenlaRix.xLicenseServerDataAdapter = ZenlaRix.DataAdapterFactory.GetxLicenseServerDataAdapter()
            Dim data As ZenlaRix.xLicenseServerDataSet = CType(dataSet, ZenlaRix.xLicenseServerDataSet)
            If maxRows < 0 Then
                adapterxLicenseServer.Fill(data)
            Else
                adapterxLicenseServer.FillPage(data, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxLicenseServer As ZenlaRix.xLicenseServerDataAdapter = ZenlaRix.DataAdapterFactory.GetxLicenseServerDataAdapter()
            Return adapterxLicenseServer.GetRecordCount()
        End Function

    End Class
End Namespace
