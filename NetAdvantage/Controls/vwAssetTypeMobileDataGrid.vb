Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwAssetTypeMobile data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwAssetTypeMobileDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrAssetTypeName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetTypeName() As String
        Get
            Return m_ParameterstrAssetTypeName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetTypeName = Value
        End Set
    End Property

    Private m_ParameterstrAssetTypeDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetTypeDescription() As String
        Get
            Return m_ParameterstrAssetTypeDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetTypeDescription = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwAssetTypeMobileDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwAssetTypeMobileDataAdapter = ZenlaRix.DataAdapterFactory.GetvwAssetTypeMobileDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwAssetTypeMobileDataSet), m_ParameterstrAssetTypeName, m_ParameterstrAssetTypeDescription)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwAssetTypeMobileDataSet), m_ParameterstrAssetTypeName, m_ParameterstrAssetTypeDescription, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwAssetTypeMobileDataAdapter().GetRecordCount(m_ParameterstrAssetTypeName, m_ParameterstrAssetTypeDescription)
    End Function

#End Region

End Class

End Namespace
