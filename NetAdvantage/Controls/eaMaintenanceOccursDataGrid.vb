Namespace Controls
    ''' <summary>
    ''' The grid of the eaMaintenanceOccurs list: loads its eaMaintenanceOccurs rows through the
    ''' eaMaintenanceOccurs data adapter, a page at a time when the list pages.
    ''' </summary>
    Public Class eaMaintenanceOccursDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMaintenanceOccursDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMaintenanceOccursDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMaintenanceOccursDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMaintenanceOccursDataSet = CType(dataSet, ZenlaRix.eaMaintenanceOccursDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaMaintenanceOccursDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
