Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwUsers data provider. It reads the provider's rows through the provider's
''' adapter, with the parameters that the user control sets from its filter fields: all of them, or
''' a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwUsersDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrName() As String
        Get
            Return m_ParameterstrName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrName = Value
        End Set
    End Property

    Private m_ParameterstrDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrDescription() As String
        Get
            Return m_ParameterstrDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrDescription = Value
        End Set
    End Property

    Private m_ParameterblnIsActive As Boolean = False

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterblnIsActive() As Boolean
        Get
            Return m_ParameterblnIsActive
        End Get
        Set(ByVal Value As Boolean)
            m_ParameterblnIsActive = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwUsersDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwUsersDataAdapter = ZenlaRix.DataAdapterFactory.GetvwUsersDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwUsersDataSet), m_ParameterstrName, m_ParameterstrDescription, m_ParameterblnIsActive)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwUsersDataSet), m_ParameterstrName, m_ParameterstrDescription, m_ParameterblnIsActive, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwUsersDataAdapter().GetRecordCount(m_ParameterstrName, m_ParameterstrDescription, m_ParameterblnIsActive)
    End Function

#End Region

End Class

End Namespace
