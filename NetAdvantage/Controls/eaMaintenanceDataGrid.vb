Namespace Controls
    ''' <summary>
    ''' The grid of the eaMaintenance list: loads eaMaintenance rows through the eaMaintenance data
    ''' adapter, all of them (Fill) or those of one maintenance occurs (FillByMaintenanceOccursID),
    ''' a page at a time when the list pages.
    ''' </summary>
    Public Class eaMaintenanceDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByMaintenanceOccursIDMaintenanceOccursID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The maintenance occurs whose rows FillByMaintenanceOccursID loads.
        ''' </summary>
        Public Property FillByMaintenanceOccursIDMaintenanceOccursID() As Long
            Get
                Return m_FillByMaintenanceOccursIDMaintenanceOccursID
            End Get
            Set(ByVal Value As Long)
                m_FillByMaintenanceOccursIDMaintenanceOccursID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMaintenanceDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMaintenanceDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMaintenanceDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMaintenanceDataSet = CType(dataSet, ZenlaRix.eaMaintenanceDataSet)
            Select Case FillMethod
                Case "FillByMaintenanceOccursID"
                    If maxRows < 0 Then
                        adapter.FillByMaintenanceOccursID(typedDataSet, m_FillByMaintenanceOccursIDMaintenanceOccursID)
                    Else
                        adapter.FillPageByMaintenanceOccursID(typedDataSet, m_FillByMaintenanceOccursIDMaintenanceOccursID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaMaintenanceDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMaintenanceDataAdapter()
            Select Case FillMethod
                Case "FillByMaintenanceOccursID"
                    Return adapter.GetRecordCountByMaintenanceOccursID(m_FillByMaintenanceOccursIDMaintenanceOccursID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
