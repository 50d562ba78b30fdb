Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwEmployeeFilterByName data provider. It reads the provider's rows through
''' the provider's adapter, with the parameters that the user control sets from its filter fields:
''' all of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwEmployeeFilterByNameDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrFirstName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrFirstName() As String
        Get
            Return m_ParameterstrFirstName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrFirstName = Value
        End Set
    End Property

    Private m_ParameterstrLastName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrLastName() As String
        Get
            Return m_ParameterstrLastName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrLastName = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwEmployeeFilterByNameDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwEmployeeFilterByNameDataAdapter = ZenlaRix.DataAdapterFactory.GetvwEmployeeFilterByNameDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwEmployeeFilterByNameDataSet), m_ParameterstrFirstName, m_ParameterstrLastName)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwEmployeeFilterByNameDataSet), m_ParameterstrFirstName, m_ParameterstrLastName, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwEmployeeFilterByNameDataAdapter().GetRecordCount(m_ParameterstrFirstName, m_ParameterstrLastName)
    End Function

#End Region

End Class

End Namespace
