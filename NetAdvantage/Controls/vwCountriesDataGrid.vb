Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwCountries data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwCountriesDataGrid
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

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwCountriesDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwCountriesDataAdapter = ZenlaRix.DataAdapterFactory.GetvwCountriesDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwCountriesDataSet), m_ParameterstrCode, m_ParameterstrName)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwCountriesDataSet), m_ParameterstrCode, m_ParameterstrName, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwCountriesDataAdapter().GetRecordCount(m_ParameterstrCode, m_ParameterstrName)
    End Function

#End Region

End Class

End Namespace
