Namespace Controls
    ''' <summary>
    ''' The grid of the eaDepreciationClass list: loads eaDepreciationClass rows through the
    ''' eaDepreciationClass data adapter, all of them (Fill) or those of one depreciation class
    ''' method (FillByDepreciationClassMethodID), a page at a time when the list pages.
    ''' </summary>
    Public Class eaDepreciationClassDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByDepreciationClassMethodIDDepreciationClassMethodID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The depreciation class method whose rows FillByDepreciationClassMethodID loads.
        ''' </summary>
        Public Property FillByDepreciationClassMethodIDDepreciationClassMethodID() As Long
            Get
                Return m_FillByDepreciationClassMethodIDDepreciationClassMethodID
            End Get
            Set(ByVal Value As Long)
                m_FillByDepreciationClassMethodIDDepreciationClassMethodID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaDepreciationClassDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaDepreciationClassDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDepreciationClassDataAdapter()
            Dim typedDataSet As ZenlaRix.eaDepreciationClassDataSet = CType(dataSet, ZenlaRix.eaDepreciationClassDataSet)
            Select Case FillMethod
                Case "FillByDepreciationClassMethodID"
                    If maxRows < 0 Then
                        adapter.FillByDepreciationClassMethodID(typedDataSet, m_FillByDepreciationClassMethodIDDepreciationClassMethodID)
                    Else
                        adapter.FillPageByDepreciationClassMethodID(typedDataSet, m_FillByDepreciationClassMethodIDDepreciationClassMethodID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaDepreciationClassDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDepreciationClassDataAdapter()
            Select Case FillMethod
                Case "FillByDepreciationClassMethodID"
                    Return adapter.GetRecordCountByDepreciationClassMethodID(m_FillByDepreciationClassMethodIDDepreciationClassMethodID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
