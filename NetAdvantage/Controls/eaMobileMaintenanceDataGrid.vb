Namespace Controls
    ''' <summary>
    ''' The grid of the eaMobileMaintenance list: loads eaMobileMaintenance rows through the
    ''' eaMobileMaintenance data adapter, all of them (Fill) or those of one condition
    ''' (FillByConditionID), those of one contact (FillByContactID), a page at a time when the list
    ''' pages.
    ''' </summary>
    Public Class eaMobileMaintenanceDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillByConditionIDConditionID As Long
        Private m_FillByContactIDContactID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The condition whose rows FillByConditionID loads.
        ''' </summary>
        Public Property FillByConditionIDConditionID() As Long
            Get
                Return m_FillByConditionIDConditionID
            End Get
            Set(ByVal Value As Long)
                m_FillByConditionIDConditionID = Value
            End Set
        End Property

        ''' <summary>
        ''' The contact whose rows FillByContactID loads.
        ''' </summary>
        Public Property FillByContactIDContactID() As Long
            Get
                Return m_FillByContactIDContactID
            End Get
            Set(ByVal Value As Long)
                m_FillByContactIDContactID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMobileMaintenanceDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMobileMaintenanceDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileMaintenanceDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMobileMaintenanceDataSet = CType(dataSet, ZenlaRix.eaMobileMaintenanceDataSet)
            Select Case FillMethod
                Case "FillByConditionID"
                    If maxRows < 0 Then
                        adapter.FillByConditionID(typedDataSet, m_FillByConditionIDConditionID)
                    Else
                        adapter.FillPageByConditionID(typedDataSet, m_FillByConditionIDConditionID, startRow, maxRows)
                    End If
                Case "FillByContactID"
                    If maxRows < 0 Then
                        adapter.FillByContactID(typedDataSet, m_FillByContactIDContactID)
                    Else
                        adapter.FillPageByContactID(typedDataSet, m_FillByContactIDContactID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaMobileMaintenanceDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileMaintenanceDataAdapter()
            Select Case FillMethod
                Case "FillByConditionID"
                    Return adapter.GetRecordCountByConditionID(m_FillByConditionIDConditionID)
                Case "FillByContactID"
                    Return adapter.GetRecordCountByContactID(m_FillByContactIDContactID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
