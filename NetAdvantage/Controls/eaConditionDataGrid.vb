Namespace Controls
    ''' <summary>
    ''' The grid of the eaCondition list: loads its eaCondition rows through the eaCondition data
    ''' adapter, a page at a time when the list pages.
    ''' </summary>
    Public Class eaConditionDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaConditionDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaConditionDataAdapter = ZenlaRix.DataAdapterFactory.GeteaConditionDataAdapter()
            Dim typedDataSet As ZenlaRix.eaConditionDataSet = CType(dataSet, ZenlaRix.eaConditionDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaConditionDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
