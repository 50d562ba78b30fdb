Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwCompanyInfoContacts data provider. It reads the provider's rows through
''' the provider's adapter, with the parameters that the user control sets from its filter fields:
''' all of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwCompanyInfoContactsDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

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

    Private m_ParameterblnActive As Boolean = False

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterblnActive() As Boolean
        Get
            Return m_ParameterblnActive
        End Get
        Set(ByVal Value As Boolean)
            m_ParameterblnActive = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwCompanyInfoContactsDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwCompanyInfoContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetvwCompanyInfoContactsDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwCompanyInfoContactsDataSet), m_ParameterintCompanyID, m_ParameterblnActive)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwCompanyInfoContactsDataSet), m_ParameterintCompanyID, m_ParameterblnActive, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwCompanyInfoContactsDataAdapter().GetRecordCount(m_ParameterintCompanyID, m_ParameterblnActive)
    End Function

#End Region

End Class

End Namespace
