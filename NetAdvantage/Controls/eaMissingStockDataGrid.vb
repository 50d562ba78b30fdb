Namespace Controls
    ''' <summary>
    ''' The grid of the eaMissingStock list: loads eaMissingStock rows through the eaMissingStock
    ''' data adapter, all of them (Fill) or those of one asset (FillByAssetID), a page at a time
    ''' when the list pages.
    ''' </summary>
    Public Class eaMissingStockDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByAssetIDAssetID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The asset whose rows FillByAssetID loads.
        ''' </summary>
        Public Property FillByAssetIDAssetID() As Long
            Get
                Return m_FillByAssetIDAssetID
            End Get
            Set(ByVal Value As Long)
                m_FillByAssetIDAssetID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMissingStockDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMissingStockDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMissingStockDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMissingStockDataSet = CType(dataSet, ZenlaRix.eaMissingStockDataSet)
            Select Case FillMethod
                Case "FillByAssetID"
                    If maxRows < 0 Then
                        adapter.FillByAssetID(typedDataSet, m_FillByAssetIDAssetID)
                    Else
                        adapter.FillPageByAssetID(typedDataSet, m_FillByAssetIDAssetID, startRow, maxRows)
                    End If
                Case Else
                    If maxRows < 0 Then
                        adapter.Fill(typedDataSet)
                    Else
                        adapter.FillPage(typedDataSet, startRow, maxRows)
                    End If
            End Select
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapter As ZenlaRix.IeaMissingStockDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMissingStockDataAdapter()
            Select Case FillMethod
                Case "FillByAssetID"
                    Return adapter.GetRecordCountByAssetID(m_FillByAssetIDAssetID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
