Namespace Controls
    ''' <summary>
    ''' The grid of the eaAssetType list: loads eaAssetType rows through the eaAssetType data
    ''' adapter, all of them (Fill) or those of one asset category (FillByAssetCategoryID), those of
    ''' one company (FillByCompanyID), a page at a time when the list pages.
    ''' </summary>
    Public Class eaAssetTypeDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByAssetCategoryIDAssetCategoryID As Long
        Private m_FillByCompanyIDCompanyID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The asset category whose rows FillByAssetCategoryID loads.
        ''' </summary>
        Public Property FillByAssetCategoryIDAssetCategoryID() As Long
            Get
                Return m_FillByAssetCategoryIDAssetCategoryID
            End Get
            Set(ByVal Value As Long)
                m_FillByAssetCategoryIDAssetCategoryID = Value
            End Set
        End Property

        ''' <summary>
        ''' The company whose rows FillByCompanyID loads.
        ''' </summary>
        Public Property FillByCompanyIDCompanyID() As Long
            Get
                Return m_FillByCompanyIDCompanyID
            End Get
            Set(ByVal Value As Long)
                m_FillByCompanyIDCompanyID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaAssetTypeDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaAssetTypeDataAdapter = ZenlaRix.DataAdapterFactory.GeteaAssetTypeDataAdapter()
            Dim typedDataSet As ZenlaRix.eaAssetTypeDataSet = CType(dataSet, ZenlaRix.eaAssetTypeDataSet)
            Select Case FillMethod
                Case "FillByAssetCategoryID"
                    If maxRows < 0 Then
                        adapter.FillByAssetCategoryID(typedDataSet, m_FillByAssetCategoryIDAssetCategoryID)
                    Else
                        adapter.FillPageByAssetCategoryID(typedDataSet, m_FillByAssetCategoryIDAssetCategoryID, startRow, maxRows)
                    End If
                Case "FillByCompanyID"
                    If maxRows < 0 Then
                        adapter.FillByCompanyID(typedDataSet, m_FillByCompanyIDCompanyID)
                    Else
                        adapter.FillPageByCompanyID(typedDataSet, m_FillByCompanyIDCompanyID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaAssetTypeDataAdapter = ZenlaRix.DataAdapterFactory.GeteaAssetTypeDataAdapter()
            Select Case FillMethod
                Case "FillByAssetCategoryID"
                    Return adapter.GetRecordCountByAssetCategoryID(m_FillByAssetCategoryIDAssetCategoryID)
                Case "FillByCompanyID"
                    Return adapter.GetRecordCountByCompanyID(m_FillByCompanyIDCompanyID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
