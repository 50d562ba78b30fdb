Namespace Controls
    ''' <summary>
    ''' The grid of the eaMobileNewLocations list: loads eaMobileNewLocations rows through the
    ''' eaMobileNewLocations data adapter, all of them (Fill) or those of one site (FillBySiteID), a
    ''' page at a time when the list pages.
    ''' </summary>
    Public Class eaMobileNewLocationsDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        Private m_FillBySiteIDSiteID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The site whose rows FillBySiteID loads.
        ''' </summary>
        Public Property FillBySiteIDSiteID() As Long
            Get
                Return m_FillBySiteIDSiteID
            End Get
            Set(ByVal Value As Long)
                m_FillBySiteIDSiteID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaMobileNewLocationsDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaMobileNewLocationsDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileNewLocationsDataAdapter()
            Dim typedDataSet As ZenlaRix.eaMobileNewLocationsDataSet = CType(dataSet, ZenlaRix.eaMobileNewLocationsDataSet)
            Select Case FillMethod
                Case "FillBySiteID"
                    If maxRows < 0 Then
                        adapter.FillBySiteID(typedDataSet, m_FillBySiteIDSiteID)
                    Else
                        adapter.FillPageBySiteID(typedDataSet, m_FillBySiteIDSiteID, startRow, maxRows)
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
            Dim adapter As ZenlaRix.IeaMobileNewLocationsDataAdapter = ZenlaRix.DataAdapterFactory.GeteaMobileNewLocationsDataAdapter()
            Select Case FillMethod
                Case "FillBySiteID"
                    Return adapter.GetRecordCountBySiteID(m_FillBySiteIDSiteID)
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
