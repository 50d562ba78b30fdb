Namespace Controls
    ''' <summary>
    ''' The grid of the eaDepreciation list: loads eaDepreciation rows through the eaDepreciation
    ''' data adapter, all of them (Fill), those of one asset (FillByAssetID) or those of one
    ''' depreciation class (FillByDepreciationClassID), a page at a time when the list pages.
    ''' </summary>
    Public Class eaDepreciationDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByAssetIDAssetID As Long
        Private m_FillByDepreciationClassIDDepreciationClassID As Long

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

        ''' <summary>
        ''' The depreciation class whose rows FillByDepreciationClassID loads.
        ''' </summary>
        Public Property FillByDepreciationClassIDDepreciationClassID() As Long
            Get
                Return m_FillByDepreciationClassIDDepreciationClassID
            End Get
            Set(ByVal Value As Long)
                m_FillByDepreciationClassIDDepreciationClassID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaDepreciationDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaDepreciationDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDepreciationDataAdapter()
            Dim typedDataSet As ZenlaRix.eaDepreciationDataSet = CType(dataSet, ZenlaRix.eaDepreciationDataSet)
            Select Case FillMethod
                Case "FillByAssetID"
                    If maxRows < 0 Then
                        adapter.FillByAssetID(typedDataSet, m_FillByAssetIDAssetID)
                    Else
                        adapter.FillPageByAssetID(typedDataSet, m_FillByAssetIDAssetID, startRow, maxRows)
                    End If
                Case "FillByDepreciationClassID"
                    If maxRows < 0 Then
                        adapter.FillByDepreciationClassID(typedDataSet, m_FillByDepreciationClassIDDepreciationClassID)
                    Else
                        adapter.FillPageByDepreciationClassID(typedDataSet, m_FillByDepreciationClassIDDepreciationClassID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaDepreciationDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDepreciationDataAdapter()
            Select Case FillMethod
                Case "FillByAssetID"
                    Return adapter.GetRecordCountByAssetID(m_FillByAssetIDAssetID)
                Case "FillByDepreciationClassID"
                    Return adapter.GetRecordCountByDepreciationClassID(m_FillByDepreciationClassIDDepreciationClassID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
