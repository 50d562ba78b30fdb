Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwAssetCategory data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwAssetCategoryDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrAssetCategoryDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetCategoryDescription() As String
        Get
            Return m_ParameterstrAssetCategoryDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetCategoryDescription = Value
        End Set
    End Property

    Private m_ParameterboolIsActive As Boolean = False

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterboolIsActive() As Boolean
        Get
            Return m_ParameterboolIsActive
        End Get
        Set(ByVal Value As Boolean)
            m_ParameterboolIsActive = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwAssetCategoryDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwAssetCategoryDataAdapter = ZenlaRix.DataAdapterFactory.GetvwAssetCategoryDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwAssetCategoryDataSet), m_ParameterstrAssetCategoryDescription, m_ParameterboolIsActive)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwAssetCategoryDataSet), m_ParameterstrAssetCategoryDescription, m_ParameterboolIsActive, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwAssetCategoryDataAdapter().GetRecordCount(m_ParameterstrAssetCategoryDescription, m_ParameterboolIsActive)
    End Function

#End Region

End Class

End Namespace
