Namespace Controls
    ''' <summary>
    ''' The grid of the eaAssetCategory list: loads its eaAssetCategory rows through the
    ''' eaAssetCategory data adapter, a page at a time when the list pages.
    ''' </summary>
    Public Class eaAssetCategoryDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaAssetCategoryDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaAssetCategoryDataAdapter = ZenlaRix.DataAdapterFactory.GeteaAssetCategoryDataAdapter()
            Dim typedDataSet As ZenlaRix.eaAssetCategoryDataSet = CType(dataSet, ZenlaRix.eaAssetCategoryDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaAssetCategoryDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
