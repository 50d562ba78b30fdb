Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwCompanyTypes data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwCompanyTypesDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrCompanyType As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrCompanyType() As String
        Get
            Return m_ParameterstrCompanyType
        End Get
        Set(ByVal Value As String)
            m_ParameterstrCompanyType = Value
        End Set
    End Property

    Private m_ParameterblnShow As Boolean = False

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterblnShow() As Boolean
        Get
            Return m_ParameterblnShow
        End Get
        Set(ByVal Value As Boolean)
            m_ParameterblnShow = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwCompanyTypesDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwCompanyTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetvwCompanyTypesDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwCompanyTypesDataSet), m_ParameterstrCompanyType, m_ParameterblnShow)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwCompanyTypesDataSet), m_ParameterstrCompanyType, m_ParameterblnShow, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwCompanyTypesDataAdapter().GetRecordCount(m_ParameterstrCompanyType, m_ParameterblnShow)
    End Function

#End Region

End Class

End Namespace
