Namespace Controls
    ''' <summary>
    ''' The grid of the eaTransactionTypes list: loads its eaTransactionTypes rows through the
    ''' eaTransactionTypes data adapter, a page at a time when the list pages.
    ''' </summary>
    Public Class eaTransactionTypesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaTransactionTypesDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaTransactionTypesDataAdapter = ZenlaRix.DataAdapterFactory.GeteaTransactionTypesDataAdapter()
            Dim typedDataSet As ZenlaRix.eaTransactionTypesDataSet = CType(dataSet, ZenlaRix.eaTransactionTypesDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaTransactionTypesDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
