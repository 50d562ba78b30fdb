Namespace Controls
    ''' <summary>
    ''' The grid of the eaDiscrepancy list: loads eaDiscrepancy rows through the eaDiscrepancy data
    ''' adapter, all of them (Fill) or those of one discrepancy status (FillByDiscrepancyStatusID),
    ''' those of one location (FillByLocationID), a page at a time when the list pages.
    ''' </summary>
    Public Class eaDiscrepancyDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByDiscrepancyStatusIDDiscrepancyStatusID As Long
        Private m_FillByLocationIDLocationID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The discrepancy status whose rows FillByDiscrepancyStatusID loads.
        ''' </summary>
        Public Property FillByDiscrepancyStatusIDDiscrepancyStatusID() As Long
            Get
                Return m_FillByDiscrepancyStatusIDDiscrepancyStatusID
            End Get
            Set(ByVal Value As Long)
                m_FillByDiscrepancyStatusIDDiscrepancyStatusID = Value
            End Set
        End Property

        ''' <summary>
        ''' The location whose rows FillByLocationID loads.
        ''' </summary>
        Public Property FillByLocationIDLocationID() As Long
            Get
                Return m_FillByLocationIDLocationID
            End Get
            Set(ByVal Value As Long)
                m_FillByLocationIDLocationID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaDiscrepancyDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaDiscrepancyDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDiscrepancyDataAdapter()
            Dim typedDataSet As ZenlaRix.eaDiscrepancyDataSet = CType(dataSet, ZenlaRix.eaDiscrepancyDataSet)
            Select Case FillMethod
                Case "FillByDiscrepancyStatusID"
                    If maxRows < 0 Then
                        adapter.FillByDiscrepancyStatusID(typedDataSet, m_FillByDiscrepancyStatusIDDiscrepancyStatusID)
                    Else
                        adapter.FillPageByDiscrepancyStatusID(typedDataSet, m_FillByDiscrepancyStatusIDDiscrepancyStatusID, startRow, maxRows)
                    End If
                Case "FillByLocationID"
                    If maxRows < 0 Then
                        adapter.FillByLocationID(typedDataSet, m_FillByLocationIDLocationID)
                    Else
                        adapter.FillPageByLocationID(typedDataSet, m_FillByLocationIDLocationID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaDiscrepancyDataAdapter = ZenlaRix.DataAdapterFactory.GeteaDiscrepancyDataAdapter()
            Select Case FillMethod
                Case "FillByDiscrepancyStatusID"
                    Return adapter.GetRecordCountByDiscrepancyStatusID(m_FillByDiscrepancyStatusIDDiscrepancyStatusID)
                Case "FillByLocationID"
                    Return adapter.GetRecordCountByLocationID(m_FillByLocationIDLocationID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
