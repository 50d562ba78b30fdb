Namespace Controls
    ''' <summary>
    ''' The grid of the xUsers list: it loads a new xUsersDataSet through the xUsers adapter, all
    ''' its rows or a page of them, or only the rows of FillByPrivilegeID (PrivilegeID).
    ''' </summary>
    Public Class xUsersDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Fill parameters "

        Private m_FillByPrivilegeIDPrivilegeID As Long
        ''' <summary>
        ''' The PrivilegeID whose rows "FillByPrivilegeID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByPrivilegeIDPrivilegeID() As Long
            Get
                Return m_FillByPrivilegeIDPrivilegeID
            End Get
            Set(ByVal Value As Long)
                m_FillByPrivilegeIDPrivilegeID = Value
            End Set
        End Property

#End Region

        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xUsersDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            Dim adapterxUsers As ZenlaRix.xUsersDataAdapter = ZenlaRix.DataAdapterFactory.GetxUsersDataAdapter()
            Dim data As ZenlaRix.xUsersDataSet = CType(dataSet, ZenlaRix.xUsersDataSet)
            Select Case Me.FillMethod
                Case "FillByPrivilegeID"
                    If maxRows < 0 Then
                        adapterxUsers.FillByPrivilegeID(data, m_FillByPrivilegeIDPrivilegeID)
                    Else
                        adapterxUsers.FillPageByPrivilegeID(data, m_FillByPrivilegeIDPrivilegeID, startRow, maxRows)
                    End If
                Case Else
                    If maxRows < 0 Then
                        adapterxUsers.Fill(data)
                    Else
                        adapterxUsers.FillPage(data, startRow, maxRows)
                    End If
            End Select
        End Sub

        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxUsers As ZenlaRix.xUsersDataAdapter = ZenlaRix.DataAdapterFactory.GetxUsersDataAdapter()
            Select Case Me.FillMethod
                Case "FillByPrivilegeID"
                    Return adapterxUsers.GetRecordCountByPrivilegeID(m_FillByPrivilegeIDPrivilegeID)
                Case Else
                    Return adapterxUsers.GetRecordCount()
            End Select
        End Function

    End Class
End Namespace
