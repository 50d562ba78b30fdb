Namespace Controls
    ''' <summary>
    ''' The grid of the eaDiscrepancyStatus list: loads its eaDiscrepancyStatus rows through the
    ''' eaDiscrepancyStatus data adapter, a page at a time when the list pages.
    ''' </summary>
    Public Class eaDiscrepancyStatusDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaDiscrepancyStatusDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaDiscrepancyStatusDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDiscrepancyStatusDataAdapter()
            Dim typedDataSet As ZenlaRix.eaDiscrepancyStatusDataSet = CType(dataSet, ZenlaRix.eaDiscrepancyStatusDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaDiscrepancyStatusDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
