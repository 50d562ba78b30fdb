Namespace Controls
    ''' <summary>
    ''' The grid of the eaSite list: loads its eaSite rows through the eaSite data adapter, a page
    ''' at a time when the list pages.
    ''' </summary>
    Public Class eaSiteDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaSiteDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaSiteDataAdapter = ZenlaRix.DataAdapterFactory.GeteaSiteDataAdapter()
            Dim typedDataSet As ZenlaRix.eaSiteDataSet = CType(dataSet, ZenlaRix.eaSiteDataSet)
            If maxRows < 0 Then
                adapter.Fill(typedDataSet)
            Else
                adapter.FillPage(typedDataSet, startRow, maxRows)
            End If
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Return ZenlaRix.DataAdapterFactory.GeteaSiteDataAdapter().GetRecordCount()
        End Function

#End Region

    End Class
End Namespace
