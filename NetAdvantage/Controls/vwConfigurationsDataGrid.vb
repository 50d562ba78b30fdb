Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwConfigurations data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwConfigurationsDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrKey As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrKey() As String
        Get
            Return m_ParameterstrKey
        End Get
        Set(ByVal Value As String)
            m_ParameterstrKey = Value
        End Set
    End Property

    Private m_ParameterstrValue As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrValue() As String
        Get
            Return m_ParameterstrValue
        End Get
        Set(ByVal Value As String)
            m_ParameterstrValue = Value
        End Set
    End Property

    Private m_ParameterstrPC As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrPC() As String
        Get
            Return m_ParameterstrPC
        End Get
        Set(ByVal Value As String)
            m_ParameterstrPC = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwConfigurationsDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwConfigurationsDataAdapter = ZenlaRix.DataAdapterFactory.GetvwConfigurationsDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwConfigurationsDataSet), m_ParameterstrKey, m_ParameterstrValue, m_ParameterstrPC)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwConfigurationsDataSet), m_ParameterstrKey, m_ParameterstrValue, m_ParameterstrPC, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwConfigurationsDataAdapter().GetRecordCount(m_ParameterstrKey, m_ParameterstrValue, m_ParameterstrPC)
    End Function

#End Region

End Class

End Namespace
