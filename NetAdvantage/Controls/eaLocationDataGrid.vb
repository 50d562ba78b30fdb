Namespace Controls
    ''' <summary>
    ''' The grid of the eaLocation list: loads eaLocation rows through the eaLocation data adapter,
    ''' all of them (Fill) or those of one site (FillBySiteID), a page at a time when the list
    ''' pages.
    ''' </summary>
    Public Class eaLocationDataGrid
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
            Return New ZenlaRix.eaLocationDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapter As ZenlaRix.IeaLocationDataAdapter = ZenlaRix.DataAdapterFactory.GeteaLocationDataAdapter()
            Dim typedDataSet As ZenlaRix.eaLocationDataSet = CType(dataSet, ZenlaRix.eaLocationDataSet)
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
            Dim adapter As ZenlaRix.IeaLocationDataAdapter = ZenlaRix.DataAdapterFactory.GeteaLocationDataAdapter()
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
