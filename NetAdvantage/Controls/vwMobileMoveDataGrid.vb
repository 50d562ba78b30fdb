Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwMobileMove data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwMobileMoveDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrAssetNo As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetNo() As String
        Get
            Return m_ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetNo = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwMobileMoveDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwMobileMoveDataAdapter = ZenlaRix.DataAdapterFactory.GetvwMobileMoveDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwMobileMoveDataSet), m_ParameterstrAssetNo)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwMobileMoveDataSet), m_ParameterstrAssetNo, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwMobileMoveDataAdapter().GetRecordCount(m_ParameterstrAssetNo)
    End Function

#End Region

End Class

End Namespace
