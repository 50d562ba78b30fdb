Namespace Controls
    ''' <summary>
    ''' The grid of the eaMobileDispose list: loads eaMobileDispose rows through the eaMobileDispose
    ''' data adapter, all of them (Fill) or those of one reason (FillByReasonID), a page at a time
    ''' when the list pages.
    ''' </summary>
    Public Class eaMobileDisposeDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByReasonIDReasonID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The reason whose rows FillByReasonID loads.
        ''' </summary>
        Public Property FillByReasonIDReasonID() As Long
            Get
                Return m_FillByReasonIDReasonID
            End Get
            Set(ByVal Value As Long)
                m_FillByReasonIDReasonID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMobileDisposeDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMobileDisposeDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileDisposeDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMobileDisposeDataSet = CType(dataSet, ZenlaRix.eaMobileDisposeDataSet)
            Select Case FillMethod
                Case "FillByReasonID"
                    If maxRows < 0 Then
                        adapter.FillByReasonID(typedDataSet, m_FillByReasonIDReasonID)
                    Else
                        adapter.FillPageByReasonID(typedDataSet, m_FillByReasonIDReasonID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaMobileDisposeDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileDisposeDataAdapter()
            Select Case FillMethod
                Case "FillByReasonID"
                    Return adapter.GetRecordCountByReasonID(m_FillByReasonIDReasonID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
