Namespace Controls
    ''' <summary>
    ''' The grid of the eaMobileMove list: loads its eaMobileMove rows through the eaMobileMove data
    ''' adapter, a page at a time when the list pages.
    ''' </summary>
    Public Class eaMobileMoveDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMobileMoveDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMobileMoveDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileMoveDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMobileMoveDataSet = CType(dataSet, ZenlaRix.eaMobileMoveDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaMobileMoveDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
