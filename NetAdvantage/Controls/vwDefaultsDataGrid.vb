Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwDefaults data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwDefaultsDataGrid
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

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwDefaultsDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwDefaultsDataAdapter = ZenlaRix.DataAdapterFactory.GetvwDefaultsDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwDefaultsDataSet), m_ParameterstrKey)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwDefaultsDataSet), m_ParameterstrKey, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwDefaultsDataAdapter().GetRecordCount(m_ParameterstrKey)
    End Function

#End Region

End Class

End Namespace
