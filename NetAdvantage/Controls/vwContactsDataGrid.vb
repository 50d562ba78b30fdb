Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwContacts data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwContactsDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrCode As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrCode() As String
        Get
            Return m_ParameterstrCode
        End Get
        Set(ByVal Value As String)
            m_ParameterstrCode = Value
        End Set
    End Property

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

    Private m_ParameterintCompanyID As Integer = 0

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterintCompanyID() As Integer
        Get
            Return m_ParameterintCompanyID
        End Get
        Set(ByVal Value As Integer)
            m_ParameterintCompanyID = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwContactsDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetvwContactsDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwContactsDataSet), m_ParameterstrCode, m_ParameterstrFirstName, m_ParameterstrLastName, m_ParameterintCompanyID)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwContactsDataSet), m_ParameterstrCode, m_ParameterstrFirstName, m_ParameterstrLastName, m_ParameterintCompanyID, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwContactsDataAdapter().GetRecordCount(m_ParameterstrCode, m_ParameterstrFirstName, m_ParameterstrLastName, m_ParameterintCompanyID)
    End Function

#End Region

End Class

End Namespace
