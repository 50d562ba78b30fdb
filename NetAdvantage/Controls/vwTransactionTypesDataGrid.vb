Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwTransactionTypes data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwTransactionTypesDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrTypeDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrTypeDescription() As String
        Get
            Return m_ParameterstrTypeDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrTypeDescription = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwTransactionTypesDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwTransactionTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetvwTransactionTypesDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwTransactionTypesDataSet), m_ParameterstrTypeDescription)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwTransactionTypesDataSet), m_ParameterstrTypeDescription, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwTransactionTypesDataAdapter().GetRecordCount(m_ParameterstrTypeDescription)
    End Function

#End Region

End Class

End Namespace
