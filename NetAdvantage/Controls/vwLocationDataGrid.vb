Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwLocation data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwLocationDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterintSiteID As Integer = 0

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterintSiteID() As Integer
        Get
            Return m_ParameterintSiteID
        End Get
        Set(ByVal Value As Integer)
            m_ParameterintSiteID = Value
        End Set
    End Property

    Private m_ParameterstrLocationName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrLocationName() As String
        Get
            Return m_ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrLocationName = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwLocationDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwLocationDataAdapter = ZenlaRix.DataAdapterFactory.GetvwLocationDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwLocationDataSet), m_ParameterintSiteID, m_ParameterstrLocationName)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwLocationDataSet), m_ParameterintSiteID, m_ParameterstrLocationName, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwLocationDataAdapter().GetRecordCount(m_ParameterintSiteID, m_ParameterstrLocationName)
    End Function

#End Region

End Class

End Namespace
