Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwAsset data provider. It reads the provider's rows through the provider's
''' adapter, with the parameters that the user control sets from its filter fields: all of them, or
''' a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwAssetDataGrid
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

    Private m_ParameterboolIsDisposed As Boolean = False

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterboolIsDisposed() As Boolean
        Get
            Return m_ParameterboolIsDisposed
        End Get
        Set(ByVal Value As Boolean)
            m_ParameterboolIsDisposed = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwAssetDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwAssetDataAdapter = ZenlaRix.DataAdapterFactory.GetvwAssetDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwAssetDataSet), m_ParameterstrAssetNo, m_ParameterboolIsDisposed)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwAssetDataSet), m_ParameterstrAssetNo, m_ParameterboolIsDisposed, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwAssetDataAdapter().GetRecordCount(m_ParameterstrAssetNo, m_ParameterboolIsDisposed)
    End Function

#End Region

End Class

End Namespace
