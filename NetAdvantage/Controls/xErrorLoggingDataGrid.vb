Namespace Controls
    ''' <summary>
    ''' The grid of the xErrorLogging list: it loads a new xErrorLoggingDataSet through the
    ''' xErrorLogging adapter, all its rows or a page of them, or only the rows of FillByUserID
    ''' (UserID).
    ''' </summary>
    Public Class xErrorLoggingDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Fill parameters "

        Private m_FillByUserIDUserID As Long
        ''' <summary>
        ''' The UserID whose rows "FillByUserID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByUserIDUserID() As Long
            Get
                Return m_FillByUserIDUserID
            End Get
            Set(ByVal Value As Long)
                m_FillByUserIDUserID = Value
            End Set
        End Property

#End Region

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xErrorLoggingDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxErrorLogging As ZenlaRix.xErrorLoggingDataAdapter = ZenlaRix.DataAdapterFactory.GetxErrorLoggingDataAdapter()
            Dim data As ZenlaRix.xErrorLoggingDataSet = CType(dataSet, ZenlaRix.xErrorLoggingDataSet)
            Select Case Me.FillMethod
                Case "FillByUserID"
                    If maxRows < 0 Then
                        adapterxErrorLogging.FillByUserID(data, m_FillByUserIDUserID)
                    Else
                        adapterxErrorLogging.FillPageByUserID(data, m_FillByUserIDUserID, startRow, maxRows)
                    End If
                Case Else
                    If maxRows < 0 Then
                        adapterxErrorLogging.Fill(data)
                    Else
                        adapterxErrorLogging.FillPage(data, startRow, maxRows)
                    End If
            End Select
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxErrorLogging As ZenlaRix.xErrorLoggingDataAdapter = ZenlaRix.DataAdapterFactory.GetxErrorLoggingDataAdapter()
            Select Case Me.FillMethod
                Case "FillByUserID"
                    Return adapterxErrorLogging.GetRecordCountByUserID(m_FillByUserIDUserID)
                Case Else
                    Return adapterxErrorLogging.GetRecordCount()
            End Select
        End Function

    End Class
End Namespace
